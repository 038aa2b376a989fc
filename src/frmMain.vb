' Windows form that exports employee rows from a SQL Server database as an XML annex, grouped into
' establishments with their workers, and can also read back or schema-validate such a file. On
' load it reads the company name and number from QPessoal and proposes a file name. Button1 either
' opens an existing file, which MyAnexoQP loads, or picks the export destination and sets bFile.
' btn_Criar needs bFile before GerarFicheiroQP builds the document from QPessoal_Trab and writes
' it. lblNome.Text holds the current file path for reading, validating and writing, and TextBox2
' is the message log fed by PutText and addText.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Data.SqlClient

Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports System


Public Class frmMain
    ''' <summary>
    ''' Document model being read or written; GetFicheiro and GerarFicheiroQP each replace it with a
    ''' new instance, so nothing carries over between a read and an export.
    ''' </summary>
    Private objXml As MyAnexoQP
    Private m_Conn As String
    Private m_ConnMaster As String

    Private DocEnc As String
    Private m_EmpCod, m_Ano As String
    ''' <summary>
    ''' True only after the save dialog returns OK; Load and a cancelled dialog set it back to
    ''' False, and btn_Criar_Click refuses to export without it.
    ''' </summary>
    Private bFile As Boolean
    ''' <summary>
    ''' Shared because ValidationCallBack is Shared; it collects the schema validation messages that
    ''' the callback appends and ValidarXML shows after reading.
    ''' </summary>
    Private Shared m_Info As String = ""
    ''' <summary>
    ''' Name proposed in the save dialog: either the default built from the company number or the
    ''' last path chosen.
    ''' </summary>
    Private m_FileXML As String

    Private m_NomeEmp As String
    Private m_NIFEmp As String

    ''' <summary>
    ''' Only stores the connection strings, company code and year; no database access happens until
    ''' the form loads.
    ''' </summary>
    Public Sub New(ByVal sConn As String, ByVal sConnMst As String, ByVal EmpCod As String, ByVal AnoSal As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


        m_Conn = sConn
        m_ConnMaster = sConnMst
        m_EmpCod = EmpCod
        m_Ano = AnoSal
        bFile = False
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sSql As String
        Dim oCon As New SqlConnection(m_Conn)
        Dim oCmd As New SqlCommand
        Dim oRs As SqlDataReader = Nothing

        sSql = ""
        lblNome.Text = "..."

        EcrAno.Text = m_Ano
        EcrNome.Text = "..."

        bFile = False

        m_FileXML = "*.XML"

        Try

            oCon.Open()
            sSql = "SELECT * FROM QPessoal WHERE IdEmp = 1"
            With oCmd
                .CommandType = CommandType.Text
                .CommandText = sSql
                .Connection = oCon
                oRs = .ExecuteReader
            End With
            btn_Criar.Enabled = True

            ' IdEmp is fixed at 1; with several rows the loop keeps the last row's name and
            ' number, and with no rows m_NIFEmp stays Nothing, so the Replace below throws and the
            ' Catch disables btn_Criar.
            Do While oRs.Read
                m_NomeEmp = "" & oRs.GetValue(oRs.GetOrdinal("NomeEmp"))
                m_NIFEmp = "" & oRs.GetValue(oRs.GetOrdinal("NCTREmp"))

            Loop
            oRs.Close()

            ' Spaces are removed from the number, so a number such as 123 456 789 gives
            ' RU_QP_123456789.xml.
            m_FileXML = "RU_QP_" & m_NIFEmp.Replace(" ", "").Trim & ".xml"
            EcrNome.Text = m_NomeEmp
            oCon.Close()

            PutText("Indicar nome do ficheiro e exportar dados!")

        Catch ex As Exception
            ' Any failure in opening, reading or naming leaves export disabled and writes the
            ' message between the ERROS markers in the log.
            oCon.Close()
            btn_Criar.Enabled = False

            addText("-------> ERROS <-------------")
            addText(ex.Message)
            addText("-----------------------------")

        End Try


    End Sub

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' The LerXML check box switches this button between opening a file to read and choosing the
    ''' export destination; either way the chosen path ends up in lblNome.Text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If LerXML.Checked Then
            With oOpenFile
                .Filter = "Ficheiros XML(*.xml)|*.xml"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    lblNome.Text = .FileName
                    If GetFicheiro() Then

                    End If
                Else
                    lblNome.Text = ""
                End If
            End With
        Else
            With oSaveFile
                .Filter = "Ficheiros XML(*.xml)|*.xml"
                .FileName = m_FileXML
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    lblNome.Text = .FileName
                    m_FileXML = .FileName
                    bFile = True
                Else
                    ' On cancel the default name is rebuilt; prefixing with "" lets this work even
                    ' when Load never set m_NIFEmp, giving RU_QP_.xml.
                    m_FileXML = "RU_QP_" & ("" & m_NIFEmp).Replace(" ", "").Trim & ".xml"
                    .FileName = ""
                    bFile = False
                End If
            End With
        End If

    End Sub


    ''' <summary>
    ''' Returns False only when ReadXML reports failure, after adding objXml.Mensagem to the log; an
    ''' exception is shown in a message box instead.
    ''' </summary>
    Private Function GetFicheiro() As Boolean
        GetFicheiro = True
        Dim ex As Exception
        objXml = New MyAnexoQP
        PutText("")
        Refresh()

        Try

            If objXml.ReadXML(lblNome.Text) Then
                addText("Ficheiro Lido com Sucesso...")
                Me.Refresh()
            Else
                addText("FALHA NO FICHEIRO:")
                addText(objXml.Mensagem)
                GetFicheiro = False
            End If
        Catch ex
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Appends one line to the log, while PutText below replaces the whole log.
    ''' </summary>
    Private Sub addText(ByVal s As String)
        TextBox2.Text = TextBox2.Text & vbNewLine & s
    End Sub
    Private Sub PutText(ByVal s)
        TextBox2.Text = s
    End Sub
    ''' <summary>
    ''' Validates the file in lblNome.Text against YETOrder.xsd from the application folder; with a
    ''' ValidationEventHandler attached, schema errors go to ValidationCallBack rather than stopping
    ''' the read, so only setup or reading errors reach the message boxes.
    ''' </summary>
    Private Sub ValidarXML()

        Dim xmlreader As XmlReader
        Dim settings As XmlReaderSettings = New XmlReaderSettings
        Dim ex As Exception

        TextBox2.Text = "VALIDAÇÃO XML: " & vbNewLine & lblNome.Text

        Try
            ' DTDs are allowed, and with XmlResolver set to Nothing the reader resolves no
            ' external resources.
            settings.ProhibitDtd = False
            settings.Schemas.Add("", My.Application.Info.DirectoryPath() & "\YETOrder.xsd")
            settings.ValidationType = ValidationType.Schema
            settings.XmlResolver = Nothing
        Catch ex
            MsgBox("ERRO ESQUEMA:" & ex.Message)
            Exit Sub

        End Try

        AddHandler settings.ValidationEventHandler, AddressOf ValidationCallBack

        xmlreader = Nothing
        Try
            xmlreader = XmlReader.Create(lblNome.Text, settings)
            BarraP.Maximum = 25
            BarraP.Value = 1
            BarraP.Visible = True
            While xmlreader.Read()
                ' The document length is not known beforehand, so the bar cycles: after reaching
                ' 25 it restarts at 1 instead of passing Maximum.
                If BarraP.Value >= BarraP.Maximum Then
                    BarraP.Value = 1
                Else
                    BarraP.Value = BarraP.Value + 1
                End If
            End While
            BarraP.Visible = False
            ' The messages gathered by the callback during Read are appended only after the whole
            ' file has been read.
            TextBox2.Text = TextBox2.Text & vbNewLine & m_Info
            MsgBox("Validação/Leitura Terminada.")
            xmlreader.Close()
        Catch ex
            MsgBox("erro:" & ex.Message)
            If xmlreader IsNot Nothing Then
                xmlreader.Close()
            End If

        End Try

    End Sub
    Private Shared Sub ValidationCallBack(ByVal sender As Object, ByVal e As ValidationEventArgs)
        m_Info = m_Info & vbNewLine & e.Message
    End Sub

    ''' <summary>
    ''' Runs the same validation for the file currently shown in lblNome.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ValidarXML()
    End Sub

    ''' <summary>
    ''' Builds the whole document in objXml and writes it to lblNome.Text, returning False only if
    ''' the write throws; errors while opening the connection or reading rows are not caught here
    ''' and pass to the caller.
    ''' </summary>
    Private Function GerarFicheiroQP() As Boolean
        GerarFicheiroQP = True
        Dim oCon As New SqlConnection(m_Conn)
        Dim oCmd As New SqlCommand
        Dim oRs As SqlDataReader = Nothing
        Dim sSql As String = ""
        Dim nCount As Integer = 0
        Dim nRowEstabId As Integer
        Dim nEstabId As Integer = -1
        Dim nEstabCount As Integer = 0
        Dim nEstabWorkers As Integer = 0

        Dim ex As Exception

        objXml = New MyAnexoQP

        Dim xHeader As New headerType
        Dim xApli As New aplicacaoType
        Dim xBody As New bodyType
        Dim xAnexos As New anexosType
        Dim xAnexoQp As New anexo_qpType
        Dim xEstab As anexo_qpTypeEstab = Nothing
        Dim xTrabalhador As trabalhadorType

        ' The header identifies the generating application with fixed values.
        With xApli
            .empresa = "CYRAREN, LDA"
            .nome = "Gestão de Pessoal e Salários"
            .versao = "1.1.1"
        End With
        xHeader.aplicacao = xApli
        objXml.Dados.header = xHeader
        objXml.Dados.body = xBody
        xBody.anexos = xAnexos
        xAnexos.anexo_qp = xAnexoQp

        oCon.Open()

        ' The UPDATE assigns a column to itself, so no data changes; the affected-row count from
        ' ExecuteNonQuery gives the number of rows in QPessoal_trab, which is used only to size
        ' the progress bar.
        sSql = "UPDATE QPessoal_trab SET RemBase = RemBase"
        With oCmd
            .CommandType = CommandType.Text
            .Connection = oCon
            .CommandText = sSql
            nCount = .ExecuteNonQuery
        End With

        With BarraP
            .Value = 0
            ' Each row advances the bar four times, so 30 rows give a maximum of 120.
            .Maximum = nCount * 4
            .Visible = True
        End With

        ' Rows are ordered by IdEstabTrab then NLinhaTrab. The loop starts a new establishment
        ' entry whenever RUEstabID differs from the previous row's, so one establishment's rows
        ' are kept together only when they arrive consecutively.
        sSql = "SELECT M.NomeEmp, L.* " & _
        " FROM QPessoal_Trab AS L " & _
        " INNER JOIN QPessoal AS M ON L.IdEmp = M.IdEmp " & _
        " ORDER BY IdEstabTrab, NLinhaTrab "
        With oCmd
            .CommandType = CommandType.Text
            .Connection = oCon
            .CommandText = sSql
            oRs = .ExecuteReader()
        End With
        ' nEstabId of -1 marks that no row has been read yet; nEstabCount counts establishments
        ' created so far and nEstabWorkers counts workers in the current one.
        nEstabId = -1
        nEstabCount = 0
        nEstabWorkers = 0
        nCount = 0
        Do While oRs.Read 'loop principal
            BarraP.Value = BarraP.Value + 1

            ' The value becomes a string and is then implicitly converted to Integer for the
            ' comparison with nEstabId.
            nRowEstabId = "" & oRs.GetValue(oRs.GetOrdinal("RUEstabID"))
            If nRowEstabId <> nEstabId Then 'é novo estab
                ' Company-level fields come from the first row only; the total set here is
                ' overwritten with the full worker count after the loop.
                If nEstabId = -1 Then 'é o primeiro registo
                    With xAnexoQp
                        .ano = m_Ano
                        .entidade = "" & oRs.GetValue(oRs.GetOrdinal("RUEmpresaID"))
                        .nome_entidade = "" & oRs.GetValue(oRs.GetOrdinal("NomeEmp"))
                        .total_pess_servico_31Out = 1
                    End With
                Else 'não é o primeiro
                    ' An establishment's worker count is stored only when the next one begins, so
                    ' the last one is completed after the loop.
                    xAnexoQp.estabs(nEstabCount - 1).pess_servico_31Out = nEstabWorkers
                End If
                xEstab = New anexo_qpTypeEstab
                With xAnexoQp
                    ' Grows the array by one: with nEstabCount at 1, ReDim Preserve estabs(1)
                    ' keeps element 0 and adds element 1 for the new establishment.
                    ReDim Preserve .estabs(nEstabCount)
                    .estabs(nEstabCount) = xEstab
                End With
                With xEstab
                    .id = nRowEstabId
                    .pess_servico_31Out = 0
                End With
                nEstabCount += 1
                nEstabWorkers = 0
            End If

            BarraP.Value = BarraP.Value + 1
            ' Every column is read by name and prefixed with "", so each field receives a string;
            ' coded fields get a new wrapper object whose Value holds the code.
            xTrabalhador = New trabalhadorType
            With xTrabalhador
                .nome = "" & oRs.GetValue(oRs.GetOrdinal("nome"))
                .niss = "" & oRs.GetValue(oRs.GetOrdinal("niss"))
                .sexo = New sexType
                .sexo.Value = "" & oRs.GetValue(oRs.GetOrdinal("sexo"))
                .ident_reg_apli = New trabalhadorTypeIdent_reg_apli
                .ident_reg_apli.Value = "" & oRs.GetValue(oRs.GetOrdinal("ident_reg_apli"))
                .data_nasc = "" & oRs.GetValue(oRs.GetOrdinal("data_nasc"))
                .data_entr_emp = "" & oRs.GetValue(oRs.GetOrdinal("data_entr_emp"))
                .data_ult_prom = "" & oRs.GetValue(oRs.GetOrdinal("data_ult_prom"))
                BarraP.Value = BarraP.Value + 1
                .tipo_contr = New trabalhadorTypeTipo_contr
                .tipo_contr.Value = "" & oRs.GetValue(oRs.GetOrdinal("tipo_contr"))
                .nacionalidade = New countryType
                .nacionalidade.Value = "" & oRs.GetValue(oRs.GetOrdinal("nacionalidade"))
                .habil_lit = New trabalhadorTypeHabil_lit
                .habil_lit.Value = "" & oRs.GetValue(oRs.GetOrdinal("habil_lit"))
                .sit_prof = New trabalhadorTypeSit_prof
                .sit_prof.Value = "" & oRs.GetValue(oRs.GetOrdinal("sit_prof"))
                .profissao = New trabalhadorTypeProfissao
                .profissao.Value = "" & oRs.GetValue(oRs.GetOrdinal("profissao"))
                .irct = New trabalhadorTypeIrct
                .irct.Value = "" & oRs.GetValue(oRs.GetOrdinal("irct"))
                .cat_prof = New trabalhadorTypeCat_prof
                .cat_prof.Value = "" & oRs.GetValue(oRs.GetOrdinal("cat_prof"))
                .rdt = New trabalhadorTypeRdt
                .rdt.Value = "" & oRs.GetValue(oRs.GetOrdinal("rdt"))
                .pnt = "" & oRs.GetValue(oRs.GetOrdinal("pnt"))
                .dur_temp_trab = New trabalhadorTypeDur_temp_trab
                .dur_temp_trab.Value = "" & oRs.GetValue(oRs.GetOrdinal("dur_temp_trab"))
                .org_temp_trab = New trabalhadorTypeOrg_temp_trab
                .org_temp_trab.Value = "" & oRs.GetValue(oRs.GetOrdinal("org_temp_trab"))
                ' These amounts are written only when positive; a NULL is not written either.
                If Not IsDBNull(oRs.GetValue(oRs.GetOrdinal("rem_devida_out"))) AndAlso CDec("" & oRs.GetValue(oRs.GetOrdinal("rem_devida_out"))) > 0 Then
                    .rem_devida_Out = "" & oRs.GetValue(oRs.GetOrdinal("rem_devida_out"))
                    .rem_devida_OutSpecified = True
                End If
                If Not IsDBNull(oRs.GetValue(oRs.GetOrdinal("rem_paga_out"))) AndAlso CDec("" & oRs.GetValue(oRs.GetOrdinal("rem_paga_out"))) > 0 Then
                    .rem_paga_Out = "" & oRs.GetValue(oRs.GetOrdinal("rem_paga_out"))
                    .rem_paga_OutSpecified = True
                End If

                ' Only one reason entry is written, always at index 0.
                ReDim .mot_rem_inf_Out(0)
                .mot_rem_inf_Out(0) = New trabalhadorTypeMotivo
                .mot_rem_inf_Out(0).Value = "" & oRs.GetValue(oRs.GetOrdinal("mot_rem_inf_Out"))

                .horas_remun_Out = "" & oRs.GetValue(oRs.GetOrdinal("horas_remun_Out"))
                .sub_ref_Out = "" & oRs.GetValue(oRs.GetOrdinal("sub_ref_Out"))
                ' From here on the Specified flags are set to True for every worker whatever the
                ' value, unlike the two amounts above, which are flagged only when positive.
                .sub_ref_OutSpecified = True

                .sub_turn_Out = "" & oRs.GetValue(oRs.GetOrdinal("sub_turn_Out"))
                .sub_turn_OutSpecified = True

                .out_sub_Out = "" & oRs.GetValue(oRs.GetOrdinal("out_sub_Out"))
                .out_sub_OutSpecified = True

                .prest_ir_Out = "" & oRs.GetValue(oRs.GetOrdinal("prest_ir_Out"))
                .prest_ir_OutSpecified = True

                .r_supl_Out = "" & oRs.GetValue(oRs.GetOrdinal("r_supl_Out"))
                .r_supl_OutSpecified = True

                .horas_supl_Out = "" & oRs.GetValue(oRs.GetOrdinal("horas_supl_Out"))
                .aplic_irct = New trabalhadorTypeAplic_irct
                .aplic_irct.Value = "" & oRs.GetValue(oRs.GetOrdinal("aplic_irct"))
                .nivel_qual = New trabalhadorTypeNivel_qual
                ' nivel_qual is filled from the column nvl_qlf.
                .nivel_qual.Value = "" & oRs.GetValue(oRs.GetOrdinal("nvl_qlf"))

            End With

            BarraP.Value = BarraP.Value + 1
            With xAnexoQp
                ' The workers added so far to the current establishment give the new worker's index;
                ' nEstabWorkers resets to 0 for each new establishment.
                ReDim Preserve .estabs(nEstabCount - 1).trabalhadores(nEstabWorkers)
                .estabs(nEstabCount - 1).trabalhadores(nEstabWorkers) = xTrabalhador
            End With
            ' nCount now counts the workers actually added, replacing the UPDATE count that sized
            ' the bar.
            nCount = nCount + 1
            nEstabWorkers = nEstabWorkers + 1

            nEstabId = nRowEstabId
        Loop

        ' Stores the worker count of the last establishment; with no rows nEstabCount is 0 and
        ' estabs is never created.
        If nEstabCount > 0 Then 'esta a tentar atualizar o ultimo estab
            xAnexoQp.estabs(nEstabCount - 1).id = nRowEstabId
            xAnexoQp.estabs(nEstabCount - 1).pess_servico_31Out = nEstabWorkers
        End If
        oRs.Close()
        oCon.Close()

        ' Total across all establishments: for example, establishments with 3 and 2 workers give
        ' 5.
        xAnexoQp.total_pess_servico_31Out = nCount

        ' Only an exception from WriteXML marks the export as failed and suppresses the success
        ' message.
        If GerarFicheiroQP Then

            Try
                objXml.WriteXML(lblNome.Text)
            Catch ex
                MsgBox(ex.Message)
                GerarFicheiroQP = False
            End Try
        End If
        If GerarFicheiroQP Then

            MsgBox("Operaçao concluída com sucesso", MsgBoxStyle.Information)
        End If

        BarraP.Visible = False

    End Function

    ''' <summary>
    ''' Export needs a destination confirmed through the save dialog, since GerarFicheiroQP writes
    ''' to lblNome.Text.
    ''' </summary>
    Private Sub btn_Criar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Criar.Click

        If bFile Then
            Me.GerarFicheiroQP()
        Else
            MsgBox("Tem de indicar ficheiro destino")
        End If

    End Sub


End Class
