''' <summary>
''' Stand-in for SQL Server, for trying and testing RU_Sal where SQL Server is not to be had.
''' It speaks the part of TDS 7.4 that Mono's System.Data.SqlClient uses over TCP (pre-login
''' without encryption, login, SQL batches) and hands each batch to SQLite, through
''' Mono.Data.Sqlite, on the database file named on its command line.
''' Start: mono SqlServerStub.exe port database-file [file.sql ...]
''' The .sql files are run on the database, in order, before it listens on 127.0.0.1.
''' </summary>
Public Module SqlServerStub
    Private Const TAMANHO_PACOTE As Integer = 4096
    Private Const DONE_MORE As Integer = &H1
    Private Const DONE_ERROR As Integer = &H2
    Private Const DONE_COUNT As Integer = &H10
    Private Const DONE_ATTN As Integer = &H20
    Private Const CMD_SELECT As Integer = &HC1
    Private Const CMD_OUTRO As Integer = &HC3
    ' SQL_Latin1_General_CP1_CI_AS
    Private ReadOnly COLACAO() As Byte = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub Main(ByVal args() As String)
        Dim sBase As String = "Data Source=" & args(1)
        Dim oEscuta As New TcpListener(IPAddress.Loopback, CInt(args(0)))

        For Each sFicheiro As String In args.Skip(2)
            Using oCon As New SqliteConnection(sBase), oCmd As New SqliteCommand(File.ReadAllText(sFicheiro), oCon)
                oCon.Open()
                oCmd.ExecuteNonQuery()
            End Using
        Next

        oEscuta.Start()
        Console.WriteLine("SqlServerStub: 127.0.0.1:" & args(0) & " -> " & args(1))
        Do
            Dim oCliente As TcpClient = oEscuta.AcceptTcpClient()
            Dim oFio As New Threading.Thread(Sub() Atender(oCliente, sBase))
            oFio.IsBackground = True
            oFio.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Answers one client connection until it closes.
    ''' </summary>
    Private Sub Atender(ByVal oCliente As TcpClient, ByVal sBase As String)
        Dim nTipo As Integer
        Dim aMsg() As Byte

        Try
            Using oRede As NetworkStream = oCliente.GetStream(), oCon As New SqliteConnection(sBase)
                oCon.Open()
                Do
                    aMsg = LerMensagem(oRede, nTipo)
                    If aMsg Is Nothing Then Exit Do
                    Select Case nTipo
                        Case &H12 ' PRELOGIN
                            Enviar(oRede, RespostaPrelogin())
                        Case &H10 ' LOGIN7
                            Enviar(oRede, RespostaLogin(aMsg))
                        Case &H1 ' SQL batch
                            Enviar(oRede, ExecutarLote(oCon, aMsg))
                        Case &H6 ' attention
                            Enviar(oRede, Done(DONE_ATTN, 0, 0))
                        Case Else
                            Exit Do
                    End Select
                Loop
            End Using
        Catch ex As IOException
            ' The client went away.
        End Try
    End Sub

    ''' <summary>
    ''' Reads the packets of one message and returns their joined data, or Nothing at the end
    ''' of the stream.
    ''' </summary>
    Private Function LerMensagem(ByVal oRede As Stream, ByRef nTipo As Integer) As Byte()
        Dim oMsg As New MemoryStream
        Dim aCab(7) As Byte
        Dim nEstado As Integer

        Do
            If Not LerTudo(oRede, aCab) Then Return Nothing
            nTipo = aCab(0)
            nEstado = aCab(1)
            Dim aDados((aCab(2) * 256 + aCab(3)) - 9) As Byte
            If Not LerTudo(oRede, aDados) Then Return Nothing
            oMsg.Write(aDados, 0, aDados.Length)
        Loop Until (nEstado And 1) = 1
        Return oMsg.ToArray()
    End Function

    Private Function LerTudo(ByVal oRede As Stream, ByVal aDados() As Byte) As Boolean
        Dim nLidos As Integer = 0
        Dim n As Integer

        Do While nLidos < aDados.Length
            n = oRede.Read(aDados, nLidos, aDados.Length - nLidos)
            If n <= 0 Then Return False
            nLidos += n
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Sends a reply as tabular-result packets of at most TAMANHO_PACOTE bytes.
    ''' </summary>
    Private Sub Enviar(ByVal oRede As Stream, ByVal aDados() As Byte)
        Dim nPos As Integer = 0
        Dim nPacote As Integer = 1

        Do
            Dim n As Integer = Math.Min(TAMANHO_PACOTE - 8, aDados.Length - nPos)
            Dim bUltimo As Boolean = (nPos + n = aDados.Length)
            Dim nTotal As Integer = n + 8
            Dim aCab() As Byte = {4, If(bUltimo, 1, 0), CByte(nTotal \ 256), CByte(nTotal Mod 256), 0, 0, CByte(nPacote Mod 256), 0}
            oRede.Write(aCab, 0, 8)
            oRede.Write(aDados, nPos, n)
            nPos += n
            nPacote += 1
            If bUltimo Then Exit Do
        Loop
        oRede.Flush()
    End Sub

    Private Function RespostaPrelogin() As Byte()
        ' Options VERSION, ENCRYPTION (NOT_SUP), INSTOPT and MARS, each pointing at its value.
        Return New Byte() {
            0, 0, 21, 0, 6,
            1, 0, 27, 0, 1,
            2, 0, 28, 0, 1,
            4, 0, 29, 0, 1,
            &HFF,
            11, 0, 0, 0, 0, 0,
            2,
            0,
            0}
    End Function

    Private Function RespostaLogin(ByVal aLogin() As Byte) As Byte()
        Dim oMs As New MemoryStream
        Dim oBw As New BinaryWriter(oMs)
        Dim sBase As String = Encoding.Unicode.GetString(aLogin, BitConverter.ToUInt16(aLogin, 68), BitConverter.ToUInt16(aLogin, 70) * 2)

        EnvChange(oBw, 1, BVarChar(sBase), BVarChar(sBase))
        EnvChange(oBw, 4, BVarChar(CStr(TAMANHO_PACOTE)), BVarChar(CStr(TAMANHO_PACOTE)))
        EnvChange(oBw, 7, New Byte() {5}.Concat(COLACAO).ToArray(), New Byte() {0})

        ' LOGINACK: interface T-SQL, TDS 7.4, program name and version.
        Dim aNome() As Byte = BVarChar("SqlServerStub")
        oBw.Write(CByte(&HAD))
        oBw.Write(CUShort(1 + 4 + aNome.Length + 4))
        oBw.Write(New Byte() {1, &H74, 0, 0, 4})
        oBw.Write(aNome)
        oBw.Write(New Byte() {11, 0, 0, 0})

        oBw.Write(Done(0, 0, 0))
        Return oMs.ToArray()
    End Function

    Private Sub EnvChange(ByVal oBw As BinaryWriter, ByVal nTipo As Byte, ByVal aNovo() As Byte, ByVal aAntigo() As Byte)
        oBw.Write(CByte(&HE3))
        oBw.Write(CUShort(1 + aNovo.Length + aAntigo.Length))
        oBw.Write(nTipo)
        oBw.Write(aNovo)
        oBw.Write(aAntigo)
    End Sub

    Private Function BVarChar(ByVal s As String) As Byte()
        Return New Byte() {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray()
    End Function

    Private Function Done(ByVal nEstado As Integer, ByVal nCmd As Integer, ByVal nLinhas As Long) As Byte()
        Dim oMs As New MemoryStream
        Dim oBw As New BinaryWriter(oMs)

        oBw.Write(CByte(&HFD))
        oBw.Write(CUShort(nEstado))
        oBw.Write(CUShort(nCmd))
        oBw.Write(nLinhas)
        Return oMs.ToArray()
    End Function

    ''' <summary>
    ''' Runs the batch text, which follows ALL_HEADERS, and returns its result sets and counts, or
    ''' the SQLite error as an ERROR token.
    ''' </summary>
    Private Function ExecutarLote(ByVal oCon As SqliteConnection, ByVal aMsg() As Byte) As Byte()
        Dim nCab As Integer = BitConverter.ToInt32(aMsg, 0)
        Dim sSql As String = Encoding.Unicode.GetString(aMsg, nCab, aMsg.Length - nCab)
        Dim oMs As New MemoryStream
        Dim oBw As New BinaryWriter(oMs)
        Dim bMais As Boolean

        Try
            Using oCmd As New SqliteCommand(sSql, oCon), oRs As SqliteDataReader = oCmd.ExecuteReader()
                If oRs.FieldCount = 0 Then
                    oBw.Write(Done(DONE_COUNT, CMD_OUTRO, oRs.RecordsAffected))
                Else
                    Do
                        Dim nLinhas As Integer = EscreverResultado(oBw, oRs)
                        bMais = oRs.NextResult()
                        oBw.Write(Done(DONE_COUNT Or If(bMais, DONE_MORE, 0), CMD_SELECT, nLinhas))
                    Loop While bMais
                End If
            End Using
        Catch ex As SqliteException
            oMs = New MemoryStream
            oBw = New BinaryWriter(oMs)
            Dim aTexto() As Byte = Encoding.Unicode.GetBytes(ex.Message)
            Dim aServidor() As Byte = BVarChar("SqlServerStub")
            oBw.Write(CByte(&HAA))
            oBw.Write(CUShort(4 + 1 + 1 + 2 + aTexto.Length + aServidor.Length + 1 + 4))
            oBw.Write(50000 + CInt(ex.ErrorCode))
            oBw.Write(CByte(1))
            oBw.Write(CByte(16))
            oBw.Write(CUShort(ex.Message.Length))
            oBw.Write(aTexto)
            oBw.Write(aServidor)
            oBw.Write(CByte(0))
            oBw.Write(1)
            oBw.Write(Done(DONE_ERROR, CMD_OUTRO, 0))
        End Try
        Return oMs.ToArray()
    End Function

    ''' <summary>
    ''' Writes COLMETADATA and one ROW per row. Each column goes as BIGINT when all its values
    ''' are whole numbers, as FLOAT when they are numbers, and as NVARCHAR otherwise.
    ''' </summary>
    Private Function EscreverResultado(ByVal oBw As BinaryWriter, ByVal oRs As SqliteDataReader) As Integer
        Dim nColunas As Integer = oRs.FieldCount
        Dim aTipos(nColunas - 1) As Integer
        Dim oLinhas As New List(Of Object())

        Do While oRs.Read()
            Dim aValores(nColunas - 1) As Object
            oRs.GetValues(aValores)
            oLinhas.Add(aValores)
            For i As Integer = 0 To nColunas - 1
                aTipos(i) = Math.Max(aTipos(i), TipoDoValor(aValores(i)))
            Next
        Loop

        oBw.Write(CByte(&H81))
        oBw.Write(CUShort(nColunas))
        For i As Integer = 0 To nColunas - 1
            oBw.Write(0)
            oBw.Write(CUShort(1))
            Select Case aTipos(i)
                Case 1
                    oBw.Write(New Byte() {&H26, 8})
                Case 2
                    oBw.Write(New Byte() {&H6D, 8})
                Case Else
                    oBw.Write(CByte(&HE7))
                    oBw.Write(CUShort(8000))
                    oBw.Write(COLACAO)
            End Select
            oBw.Write(BVarChar(oRs.GetName(i)))
        Next

        For Each aValores As Object() In oLinhas
            oBw.Write(CByte(&HD1))
            For i As Integer = 0 To nColunas - 1
                Dim oValor As Object = aValores(i)
                If aTipos(i) = 1 Or aTipos(i) = 2 Then
                    If IsDBNull(oValor) Then
                        oBw.Write(CByte(0))
                    Else
                        oBw.Write(CByte(8))
                        If aTipos(i) = 1 Then oBw.Write(Convert.ToInt64(oValor)) Else oBw.Write(Convert.ToDouble(oValor))
                    End If
                ElseIf IsDBNull(oValor) Then
                    oBw.Write(CUShort(&HFFFF))
                Else
                    Dim aTexto() As Byte = Encoding.Unicode.GetBytes(Convert.ToString(oValor, Globalization.CultureInfo.InvariantCulture))
                    oBw.Write(CUShort(aTexto.Length))
                    oBw.Write(aTexto)
                End If
            Next
        Next
        Return oLinhas.Count
    End Function

    ''' <summary>
    ''' 0 for NULL, 1 for a whole number, 2 for another number, 3 for anything else.
    ''' </summary>
    Private Function TipoDoValor(ByVal oValor As Object) As Integer
        Select Case Type.GetTypeCode(oValor.GetType())
            Case TypeCode.DBNull
                Return 0
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Boolean
                Return 1
            Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return 2
            Case Else
                Return 3
        End Select
    End Function
End Module
