<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btExit = New System.Windows.Forms.Button
        Me.oOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.lblNome = New System.Windows.Forms.Label
        Me.BarraP = New System.Windows.Forms.ProgressBar
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.oSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.LerXML = New System.Windows.Forms.CheckBox
        Me.btn_Criar = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.EcrAno = New System.Windows.Forms.TextBox
        Me.EcrNome = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btExit
        '
        Me.btExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btExit.Image = CType(resources.GetObject("btExit.Image"), System.Drawing.Image)
        Me.btExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExit.Location = New System.Drawing.Point(417, 241)
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(104, 26)
        Me.btExit.TabIndex = 0
        Me.btExit.Text = "Terminar"
        Me.btExit.UseVisualStyleBackColor = True
        '
        'oOpenFile
        '
        Me.oOpenFile.FileName = "OpenFileDialog1"
        '
        'lblNome
        '
        Me.lblNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNome.Location = New System.Drawing.Point(58, 131)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(462, 20)
        Me.lblNome.TabIndex = 3
        Me.lblNome.Text = "..."
        '
        'BarraP
        '
        Me.BarraP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarraP.Location = New System.Drawing.Point(10, 154)
        Me.BarraP.Name = "BarraP"
        Me.BarraP.Size = New System.Drawing.Size(511, 11)
        Me.BarraP.TabIndex = 6
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Location = New System.Drawing.Point(10, 170)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(510, 65)
        Me.TextBox2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(509, 27)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "GERAR FICHEIRO XML - Quadro Pessoal (Anexo A do RU)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(10, 130)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 21)
        Me.Button1.TabIndex = 12
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LerXML
        '
        Me.LerXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LerXML.AutoSize = True
        Me.LerXML.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LerXML.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LerXML.Location = New System.Drawing.Point(475, 11)
        Me.LerXML.Name = "LerXML"
        Me.LerXML.Size = New System.Drawing.Size(41, 17)
        Me.LerXML.TabIndex = 13
        Me.LerXML.Text = "Ler"
        Me.LerXML.UseVisualStyleBackColor = False
        Me.LerXML.Visible = False
        '
        'btn_Criar
        '
        Me.btn_Criar.Image = CType(resources.GetObject("btn_Criar.Image"), System.Drawing.Image)
        Me.btn_Criar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Criar.Location = New System.Drawing.Point(12, 241)
        Me.btn_Criar.Name = "btn_Criar"
        Me.btn_Criar.Size = New System.Drawing.Size(399, 26)
        Me.btn_Criar.TabIndex = 14
        Me.btn_Criar.Text = "Criar Ficheiro XML com Anexo A do RU"
        Me.btn_Criar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.EcrAno)
        Me.Panel1.Controls.Add(Me.EcrNome)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(10, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(511, 76)
        Me.Panel1.TabIndex = 15
        '
        'EcrAno
        '
        Me.EcrAno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EcrAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EcrAno.Location = New System.Drawing.Point(63, 38)
        Me.EcrAno.Name = "EcrAno"
        Me.EcrAno.Size = New System.Drawing.Size(38, 21)
        Me.EcrAno.TabIndex = 3
        Me.EcrAno.Text = "2000"
        '
        'EcrNome
        '
        Me.EcrNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EcrNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EcrNome.Location = New System.Drawing.Point(63, 11)
        Me.EcrNome.Name = "EcrNome"
        Me.EcrNome.Size = New System.Drawing.Size(439, 20)
        Me.EcrNome.TabIndex = 2
        Me.EcrNome.Text = "CYRAREN - SISTEMAS DE INFORMAÇÃO LDA"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Ano"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Empresa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 274)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Criar)
        Me.Controls.Add(Me.LerXML)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.BarraP)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.btExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RELATÓRIO ÚNICO - Entrega em 2011 v2"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btExit As System.Windows.Forms.Button
    Friend WithEvents oOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents BarraP As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents oSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LerXML As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Criar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents EcrAno As System.Windows.Forms.TextBox
    Friend WithEvents EcrNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
