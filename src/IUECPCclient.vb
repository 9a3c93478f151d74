''' <summary>
''' Callback that receives log lines, error lines and a Boolean TA flag.
''' </summary>
Public Interface IUECPCclient
    Sub uecpLog(ByVal logline As String)
    Sub logError(ByVal logline As String)
    Sub setTA(ByVal TA As Boolean)
End Interface
