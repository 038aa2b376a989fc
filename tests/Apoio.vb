' The tests open forms and answer their dialogs on their own thread, one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the SQL Server stand-in, and answers to the dialogs that the form opens.
''' </summary>
Module Apoio

    ''' <summary>
    ''' Starts the stand-in on a free port, on a new database built from the schema and the given
    ''' .sql files of the test folder, and returns the connection string that points at it.
    ''' </summary>
    Public Function IniciarServidor(ByVal ParamArray aFicheiros() As String) As String
        Dim oPorta As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oPorta.Start()
        Dim nPorta As Integer = CType(oPorta.LocalEndpoint, Net.IPEndPoint).Port
        oPorta.Stop()

        Dim aArgs() As String = {CStr(nPorta), IO.Path.GetTempFileName(), "RUSal.sql"}.Concat(aFicheiros).ToArray()
        Dim oFio As New Threading.Thread(Sub() Global.SqlServerStub.SqlServerStub.Main(aArgs))
        oFio.IsBackground = True
        oFio.Start()
        For i As Integer = 1 To 100
            Try
                Using oCliente As New Net.Sockets.TcpClient("127.0.0.1", nPorta)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "Data Source=127.0.0.1," & nPorta & ";Initial Catalog=RU;User ID=sa;Password=sa"
    End Function

    Public Function AbrirForm(ByVal sConn As String) As frmMain
        Dim oForm As New frmMain(sConn, sConn, "1", "2025")
        oForm.Show()
        Return oForm
    End Function

    ''' <summary>
    ''' While the returned timer runs, answers each modal window that the form opens. Mono shows
    ''' message boxes and file dialogs as forms: a message box's text goes to aVistos and it is
    ''' closed with OK; a file dialog's offered name goes to aVistos, then it gets sFicheiro and
    ''' OK, or Cancel when sFicheiro is Nothing.
    ''' </summary>
    Public Function Responder(ByVal oDialogo As FileDialog, ByVal sFicheiro As String, ByVal aVistos As List(Of String)) As Timer
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick,
            Sub()
                Dim oJanela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If oJanela Is Nothing Then Exit Sub
                If oJanela.GetType().Name = "MessageBoxForm" Then
                    aVistos.Add(Privado(oJanela, "msgbox_text"))
                    oJanela.DialogResult = DialogResult.OK
                Else
                    aVistos.Add(oDialogo.FileName)
                    If sFicheiro Is Nothing Then
                        oJanela.DialogResult = DialogResult.Cancel
                    Else
                        ' As the user does: the name typed in the dialog's box, then its Save or Open.
                        CType(Privado(oDialogo, "fileNameComboBox"), ComboBox).Text = sFicheiro
                        CType(Privado(oDialogo, "openSaveButton"), Button).PerformClick()
                    End If
                End If
            End Sub
        oTimer.Start()
        Return oTimer
    End Function

    ''' <summary>
    ''' A private field of Mono's Windows Forms or of the form, by name, or of its base classes.
    ''' </summary>
    Public Function Privado(ByVal oObjecto As Object, ByVal sCampo As String) As Object
        Dim oTipo As Type = oObjecto.GetType()
        Do While oTipo.GetField(sCampo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing
            oTipo = oTipo.BaseType
        Loop
        Return oTipo.GetField(sCampo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oObjecto)
    End Function
End Module
