''' <summary>
''' The module's settings, loaded by frmDetail.InitModule and edited in frmOptions.
''' </summary>
Public Module defs
    Public cfgSage As New cSageConfig
End Module
