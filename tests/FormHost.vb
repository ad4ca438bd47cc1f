''' <summary>
''' HandsetConfig's MainForm as the program runs it: its default instance (My.Forms.MainForm), shown by
''' Application.Run on one UI thread that every in-process test shares; Mono's Windows Forms does not cope with
''' forms on several threads of one process. The test host's HOME is a folder of its own (see Tests.vbproj), so
''' Load reads and writes a registry of the tests' own.
''' </summary>
Public Module FormHost

    Private Const Any = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
    Private Form As Handset_Config.MainForm
    Private ReadOnly Shown As New Threading.ManualResetEvent(False)

    ''' <summary>A Friend or Private member of the program (field, property or method).</summary>
    Public Function Member(target As Object, name As String, ParamArray args As Object()) As Object
        Dim t = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim instance = If(TypeOf target Is Type, Nothing, target)
        If t.GetProperty(name, Any) IsNot Nothing Then Return t.GetProperty(name, Any).GetValue(instance)
        If t.GetField(name, Any) IsNot Nothing Then Return t.GetField(name, Any).GetValue(instance)
        Return t.GetMethod(name, Any).Invoke(instance, args)
    End Function

    ''' <summary>The running MainForm; the first call starts it.</summary>
    Public Function MainForm() As Handset_Config.MainForm
        SyncLock Shown
            If Form Is Nothing Then
                Dim ui As New Threading.Thread(
                    Sub()
                        Form = Member(Member(GetType(Handset_Config.MainForm).Assembly.GetType("Handset_Config.My.MyProject"), "Forms"), "MainForm")
                        AddHandler Form.Shown, Sub() Shown.Set()
                        Windows.Forms.Application.Run(Form)
                    End Sub) With {.IsBackground = True}
                ui.SetApartmentState(Threading.ApartmentState.STA)
                ui.Start()
                If Not Shown.WaitOne(60000) Then Throw New TimeoutException("MainForm was not shown")
            End If
        End SyncLock
        Return Form
    End Function

    ''' <summary>Waits for the message box a job ends with (MainForm.ShowInfo), presses its OK, returns its text.</summary>
    Public Function JobEndMessage(seconds As Integer) As String
        Dim form = MainForm()
        Dim box As Windows.Forms.Form = Nothing
        WaitFor(Function()
                    box = form.Invoke(Function() Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).FirstOrDefault(Function(f) f IsNot form))
                    Return box IsNot Nothing
                End Function, "the job's end", seconds)
        Return form.Invoke(Function()
                               Dim text = box.Text
                               box.Controls.OfType(Of Windows.Forms.Button).First().PerformClick()
                               Return text
                           End Function)
    End Function

    ''' <summary>Runs code on the form's UI thread, as the program's own handlers run.</summary>
    Public Function OnUi(Of T)(code As Func(Of T)) As T
        Return DirectCast(MainForm().Invoke(code), T)
    End Function

    Public Sub OnUi(code As Action)
        MainForm().Invoke(code)
    End Sub

End Module
