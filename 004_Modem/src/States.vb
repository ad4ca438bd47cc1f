''' <summary>
''' Names the steps of a modem state machine: Status is the top-level mode, and InitState,
''' SendSMSState and IdleState hold the steps within a mode, mostly sending a command then awaiting
''' its reply.
''' </summary>
Enum Status                               'IDLE -> SMSSend -> IDLE
    INIT
    IDLE
    SMSSEND
    REVOKE
End Enum

Enum InitState
    SEND_AT
    WAIT_FOR_OK
    SENT_ATE1
    WAIT_FOR_CPIN_RESULT
    WAIT_FOR_CPIN_ECHO
    CPIN_ECHO_RECEIVED
    SIM_PIN_REQUIRED
    WAIT_FOR_ATI3_ECHO
    ATI3_ECHO_RECEIVED
    SEND_AT_AGAIN
    WAIT_FOR_CSCA_REPLY
    WAIT_FOR_CMGF_REPLY
    WAIT_FOR_CREG_REPLY
    WAIT_FOR_CMEE_REPLY
    WAIT_FOR_CNMI_REPLY
    WAIT_FOR_CPMS_REPLY
    INIT_READY
    ''' <summary>
    ''' Declared last, so its numeric value comes after INIT_READY.
    ''' </summary>
    WAIT_FOR_ATE1_RESULT
End Enum

Enum SendSMSState
    SEND_AT
    WAIT_FOR_OK
    WAIT_FOR_CMGS_REPLY
    WAIT_FOR_SMSTOSEND
    SMS_SENT_OK
End Enum

Enum IdleState
    IDLE
    SEND_CSQ
    WAIT_FOR_CSQ_REPLY
    WAIT_FOR_CMGL_REPLY
    CMGL_RECEIVED
    PDU_LINE_DECODED
    WAIT_FOR_CMGD_REPLY
End Enum
