''' <summary>
''' Holds the annex document in Dados and writes it to, or reads it from, an XML file.
''' </summary>
Public Class MyAnexoQP
    Public Dados As ruType
    Public Mensagem As String = ""

    Public Sub New()
        Dados = New ruType
    End Sub

    ''' <summary>
    ''' Errors are not caught here; GerarFicheiroQP reports them.
    ''' </summary>
    Public Sub WriteXML(ByVal sFile As String)
        Dim oSer As New System.Xml.Serialization.XmlSerializer(GetType(ruType))

        Using oWriter As New System.IO.StreamWriter(sFile)
            oSer.Serialize(oWriter, Dados)
        End Using
    End Sub

    ''' <summary>
    ''' Returns False, with the reason in Mensagem, when the file cannot be read as an annex.
    ''' </summary>
    Public Function ReadXML(ByVal sFile As String) As Boolean
        Dim oSer As New System.Xml.Serialization.XmlSerializer(GetType(ruType))
        Dim ex As Exception

        Mensagem = ""
        Try
            Using oStream As System.IO.Stream = System.IO.File.OpenRead(sFile)
                Dados = oSer.Deserialize(oStream)
            End Using
            ReadXML = True
        Catch ex
            Mensagem = ex.Message
            If ex.InnerException IsNot Nothing Then
                Mensagem = Mensagem & " " & ex.InnerException.Message
            End If
            ReadXML = False
        End Try
    End Function
End Class
