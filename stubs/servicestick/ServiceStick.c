/*
 * Launcher of the Service Stick driver stand-in: stands in for the driver executable
 * ServiceStick.exe that HandsetConfig starts, finds by process name and kills
 * (MainForm.20.vb StartServiceStickExe, CheckIfServiceStickExeIsRunning, KillServiceStickExe).
 * Under Mono a process is named after its executable file, so a script cannot carry the name
 * "ServiceStick"; this program, built as ServiceStick.exe next to ServiceStick.py,
 *     gcc -O2 -o ServiceStick.exe ServiceStick.c
 * runs "python3 ServiceStick.py <its own arguments>" and waits for it. The server ends with the
 * launcher: when the launcher is killed the kernel sends SIGTERM to the server; a SIGTERM or
 * SIGINT to the launcher is passed on.
 */
#define _GNU_SOURCE
#include <signal.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/prctl.h>
#include <sys/wait.h>
#include <unistd.h>

static pid_t child;

static void pass_on(int sig)
{
    if (child > 0)
        kill(child, sig);
}

int main(int argc, char **argv)
{
    /* Mono names a native process after its kernel name, cut to 15 characters ("ServiceStick.ex") */
    prctl(PR_SET_NAME, "ServiceStick");
    char self[4096];
    ssize_t n = readlink("/proc/self/exe", self, sizeof self - 1);
    if (n <= 0) {
        perror("ServiceStick: /proc/self/exe");
        return 1;
    }
    self[n] = '\0';
    *strrchr(self, '/') = '\0';

    char script[4200];
    snprintf(script, sizeof script, "%s/ServiceStick.py", self);
    char **args = calloc((size_t)argc + 2, sizeof *args);
    args[0] = "python3";
    args[1] = script;
    for (int i = 1; i < argc; i++)
        args[i + 1] = argv[i];

    pid_t parent = getpid();
    child = fork();
    if (child < 0) {
        perror("ServiceStick: fork");
        return 1;
    }
    if (child == 0) {
        prctl(PR_SET_PDEATHSIG, SIGTERM);
        if (getppid() != parent)
            _exit(1);
        execvp("python3", args);
        perror("ServiceStick: python3");
        _exit(127);
    }
    signal(SIGTERM, pass_on);
    signal(SIGINT, pass_on);
    int status;
    while (waitpid(child, &status, 0) < 0)
        ;
    return WIFEXITED(status) ? WEXITSTATUS(status) : 1;
}
