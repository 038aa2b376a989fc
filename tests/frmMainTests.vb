''' <summary>
''' The form opens on the company of QPessoal and the year.
''' </summary>
Public Class AbrirFormTests

    <Fact>
    Public Sub MostraEmpresaAnoENomeDoFicheiroPorOmissao()
        Dim aVistos As New List(Of String)

        Using oForm As frmMain = AbrirForm(IniciarServidor("dados.sql"))
            Assert.Equal("Empresa de Teste, SA", oForm.EcrNome.Text)
            Assert.Equal("2025", oForm.EcrAno.Text)
            Assert.Equal("Indicar nome do ficheiro e exportar dados!", oForm.TextBox2.Text)
            Assert.True(oForm.btn_Criar.Enabled)
            ' Passing Nothing makes the timer cancel the save dialog, so only the name the dialog
            ' offered is recorded and nothing is chosen.
            Using Responder(oForm.oSaveFile, Nothing, aVistos)
                oForm.Button1.PerformClick()
            End Using
        End Using
        ' Exactly one entry means Button1 opened the save dialog once, with this default name, and
        ' showed no message box afterwards.
        Assert.Equal({"RU_QP_501234567.xml"}, aVistos)
    End Sub

    <Fact>
    Public Sub SemEmpresaDesativaCriarEListaOErro()
        ' With no extra files the database has only the schema from RUSal.sql, so the company row
        ' the form looks up is absent.
        Using oForm As frmMain = AbrirForm(IniciarServidor())
            Assert.False(oForm.btn_Criar.Enabled)
            Assert.Contains("-------> ERROS <-------------", oForm.TextBox2.Text)
        End Using
    End Sub
End Class

''' <summary>
''' Button1 picks the destination and btn_Criar writes the annex.
''' </summary>
Public Class ExportarTests

    <Fact>
    Public Sub EscreveEstabelecimentosTrabalhadoresEMontantes()
        ' A Guid in the name keeps each run's file apart from earlier ones.
        Dim sFicheiro As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Dim aVistos As New List(Of String)
        Dim oLido As New MyAnexoQP

        ' Using disposes in reverse order, so the timer stops answering dialogs before the form is
        ' disposed.
        Using oForm As frmMain = AbrirForm(IniciarServidor("dados.sql")), oResposta As Timer = Responder(oForm.oSaveFile, sFicheiro, aVistos)
            oForm.Button1.PerformClick()
            oForm.btn_Criar.PerformClick()
        End Using
        ' The first entry comes from the save dialog opened by Button1, and the second is the
        ' message box text shown after btn_Criar wrote the file.
        Assert.Equal({"RU_QP_501234567.xml", "Operaçao concluída com sucesso"}, aVistos)

        ' Passing Mensagem as the failure text shows why the read failed.
        Assert.True(oLido.ReadXML(sFicheiro), oLido.Mensagem)
        With oLido.Dados.body.anexos.anexo_qp
            Assert.Equal("2025", .ano)
            Assert.Equal(777, .entidade)
            Assert.Equal("Empresa de Teste, SA", .nome_entidade)
            Assert.Equal("3", .total_pess_servico_31Out)
            Assert.Equal({9001L, 9002L}, .estabs.Select(Function(e) e.id))
            ' Per-establishment counts are serialized as strings, while ids are compared as Long.
            Assert.Equal({"2", "1"}, .estabs.Select(Function(e) e.pess_servico_31Out))
            Assert.Equal({"Ines Matos", "Sara Dias"}, .estabs(0).trabalhadores.Select(Function(t) t.nome))
            With .estabs(0).trabalhadores(0)
                Assert.Equal("10000000001", .niss)
                Assert.Equal("1985-12-31", .data_nasc)
                Assert.Equal("2", .nivel_qual.Value)
                ' XmlSerializer writes an optional value only when its Specified flag is True, so
                ' these flags show which amounts reached the file.
                Assert.True(.rem_devida_OutSpecified)
                Assert.Equal(1000.5D, .rem_devida_Out)
                Assert.True(.sub_ref_OutSpecified)
                Assert.Equal(120.25D, .sub_ref_Out)
            End With
            ' A False flag means the element was left out of the XML, not written as zero.
            Assert.False(.estabs(0).trabalhadores(1).rem_devida_OutSpecified)
            ' Her rem_paga_out is NULL.
            Assert.False(.estabs(0).trabalhadores(1).rem_paga_OutSpecified)
        End With
    End Sub

    <Fact>
    Public Sub EscritaFalhadaDizPorqueESemSucesso()
        ' A fresh folder with a unique name, so deleting it at the next step affects no other
        ' test.
        Dim sPasta As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim sFicheiro As String = IO.Path.Combine(sPasta, "ru.xml")
        Dim aVistos As New List(Of String)

        Using oForm As frmMain = AbrirForm(IniciarServidor("dados.sql")), oResposta As Timer = Responder(oForm.oSaveFile, sFicheiro, aVistos)
            oForm.Button1.PerformClick()
            ' The folder goes away after it was chosen, so the write fails.
            IO.Directory.Delete(sPasta)
            oForm.btn_Criar.PerformClick()
        End Using
        ' Two entries: the offered name from the save dialog, then the message box text, which
        ' must contain the failing path.
        Assert.Equal(2, aVistos.Count)
        Assert.Contains(sFicheiro, aVistos(1))
    End Sub

    <Fact>
    Public Sub SemDestinoNadaEscreve()
        Dim sFicheiro As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Dim aVistos As New List(Of String)

        Using oForm As frmMain = AbrirForm(IniciarServidor("dados.sql"))
            ' btn_Criar pressed before any destination was chosen must answer with a message box,
            ' recorded as the first entry.
            Using Responder(oForm.oSaveFile, Nothing, aVistos)
                oForm.btn_Criar.PerformClick()
            End Using
            ' A destination chosen and then cancelled is no destination either.
            Using Responder(oForm.oSaveFile, sFicheiro, aVistos)
                oForm.Button1.PerformClick()
            End Using
            Using Responder(oForm.oSaveFile, Nothing, aVistos)
                ' The dialog still offers the file chosen a moment ago, which is why sFicheiro is
                ' the third entry; cancelling it must clear the destination.
                oForm.Button1.PerformClick()
                oForm.btn_Criar.PerformClick()
            End Using
        End Using
        Assert.Equal({"Tem de indicar ficheiro destino", "RU_QP_501234567.xml", sFicheiro, "Tem de indicar ficheiro destino"}, aVistos)
        ' No write may have happened at any step.
        Assert.False(IO.File.Exists(sFicheiro))
    End Sub
End Class

''' <summary>
''' With LerXML checked, Button1 opens an annex file and GetFicheiro reads it.
''' </summary>
Public Class LerFicheiroTests

    <Fact>
    Public Sub LeUmAnexoERecusaOQueNaoEAnexo()
        Dim sAnexo As String = IO.Path.GetTempFileName()
        Dim sOutro As String = IO.Path.GetTempFileName()
        Dim oEscrito As New MyAnexoQP
        Dim oRecusado As New MyAnexoQP
        Dim aVistos As New List(Of String)

        ' Giving the header an application name leaves one field to check after the form reads the
        ' file back.
        oEscrito.Dados.header = New headerType With {.aplicacao = New aplicacaoType With {.nome = "Teste"}}
        oEscrito.WriteXML(sAnexo)
        IO.File.WriteAllText(sOutro, "<outro/>")
        ' A root element other than the annex's makes ReadXML return False, and its Mensagem
        ' becomes the text expected from the form at the end of the test.
        Assert.False(oRecusado.ReadXML(sOutro))

        Using oForm As frmMain = AbrirForm(IniciarServidor("dados.sql"))
            ' Checked, LerXML makes Button1 use oOpenFile instead of oSaveFile.
            oForm.LerXML.Checked = True
            Using Responder(oForm.oOpenFile, sAnexo, aVistos)
                oForm.Button1.PerformClick()
            End Using
            Assert.Equal(vbNewLine & "Ficheiro Lido com Sucesso...", oForm.TextBox2.Text)
            ' objXml is private, so Privado reads it by reflection.
            Dim oLido As MyAnexoQP = Privado(oForm, "objXml")
            Assert.Equal("Teste", oLido.Dados.header.aplicacao.nome)

            Using Responder(oForm.oOpenFile, sOutro, aVistos)
                oForm.Button1.PerformClick()
            End Using
            Assert.Equal(vbNewLine & "FALHA NO FICHEIRO:" & vbNewLine & oRecusado.Mensagem, oForm.TextBox2.Text)
        End Using
    End Sub
End Class

''' <summary>
''' btExit closes the form.
''' </summary>
Public Class SairTests

    <Fact>
    Public Sub TerminarFechaOForm()
        ' No Using here, since the test checks that btExit disposes the form itself.
        Dim oForm As frmMain = AbrirForm(IniciarServidor("dados.sql"))

        oForm.btExit.PerformClick()
        Assert.True(oForm.IsDisposed)
    End Sub
End Class
