''' <summary>
''' Start: RUSal.exe connection-string master-connection-string company-code year
''' </summary>
Module Inicio
    Public Sub Main(ByVal args() As String)
        Application.Run(New frmMain(args(0), args(1), args(2), args(3)))
    End Sub
End Module
