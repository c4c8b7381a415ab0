<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpEDI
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMMEnd = New System.Windows.Forms.TextBox()
        Me.txtGGEnd = New System.Windows.Forms.TextBox()
        Me.txtMMIni = New System.Windows.Forms.TextBox()
        Me.txtGGIni = New System.Windows.Forms.TextBox()
        Me.txtAAAAEnd = New System.Windows.Forms.TextBox()
        Me.txtAAAAIni = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblPExch = New System.Windows.Forms.Label()
        Me.txtPExch = New System.Windows.Forms.TextBox()
        Me.chkExportNote = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBBS = New System.Windows.Forms.TextBox()
        Me.txtTEL = New System.Windows.Forms.TextBox()
        Me.txtNAZIONE = New System.Windows.Forms.TextBox()
        Me.txtCitta = New System.Windows.Forms.TextBox()
        Me.txtCAP = New System.Windows.Forms.TextBox()
        Me.txtResAddrA = New System.Windows.Forms.TextBox()
        Me.txtResCall = New System.Windows.Forms.TextBox()
        Me.txtResName = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtHsea = New System.Windows.Forms.TextBox()
        Me.txtHground = New System.Windows.Forms.TextBox()
        Me.txtAnt = New System.Windows.Forms.TextBox()
        Me.txtPWR = New System.Windows.Forms.TextBox()
        Me.txtRX = New System.Windows.Forms.TextBox()
        Me.txtTX = New System.Windows.Forms.TextBox()
        Me.cboBanda = New System.Windows.Forms.ComboBox()
        Me.txtCLUB = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAddrContestA = New System.Windows.Forms.TextBox()
        Me.txtAddrContestB = New System.Windows.Forms.TextBox()
        Me.txtOper2 = New System.Windows.Forms.TextBox()
        Me.txtOper1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRem1 = New System.Windows.Forms.TextBox()
        Me.txtRem2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtExpFile = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmdSfoglia = New System.Windows.Forms.Button()
        Me.chkView = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(805, 607)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(248, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(6, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(111, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Esegui Export"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(141, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Chiudi"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtMMEnd)
        Me.GroupBox3.Controls.Add(Me.txtGGEnd)
        Me.GroupBox3.Controls.Add(Me.txtMMIni)
        Me.GroupBox3.Controls.Add(Me.txtGGIni)
        Me.GroupBox3.Controls.Add(Me.txtAAAAEnd)
        Me.GroupBox3.Controls.Add(Me.txtAAAAIni)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(634, 104)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Date"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(450, 60)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Anno :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(450, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Anno :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(302, 60)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Mese :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(302, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Mese :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(152, 29)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Giorno :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(152, 61)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Giorno :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 60)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Data fine contest    -> "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 30)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Data inizio contest -> "
        '
        'txtMMEnd
        '
        Me.txtMMEnd.Location = New System.Drawing.Point(358, 53)
        Me.txtMMEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMMEnd.MaxLength = 2
        Me.txtMMEnd.Name = "txtMMEnd"
        Me.txtMMEnd.Size = New System.Drawing.Size(53, 22)
        Me.txtMMEnd.TabIndex = 5
        '
        'txtGGEnd
        '
        Me.txtGGEnd.Location = New System.Drawing.Point(214, 53)
        Me.txtGGEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGGEnd.MaxLength = 2
        Me.txtGGEnd.Name = "txtGGEnd"
        Me.txtGGEnd.Size = New System.Drawing.Size(53, 22)
        Me.txtGGEnd.TabIndex = 4
        '
        'txtMMIni
        '
        Me.txtMMIni.Location = New System.Drawing.Point(358, 23)
        Me.txtMMIni.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMMIni.MaxLength = 2
        Me.txtMMIni.Name = "txtMMIni"
        Me.txtMMIni.Size = New System.Drawing.Size(53, 22)
        Me.txtMMIni.TabIndex = 2
        '
        'txtGGIni
        '
        Me.txtGGIni.Location = New System.Drawing.Point(214, 23)
        Me.txtGGIni.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGGIni.MaxLength = 2
        Me.txtGGIni.Name = "txtGGIni"
        Me.txtGGIni.Size = New System.Drawing.Size(53, 22)
        Me.txtGGIni.TabIndex = 1
        '
        'txtAAAAEnd
        '
        Me.txtAAAAEnd.Location = New System.Drawing.Point(503, 54)
        Me.txtAAAAEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAAAAEnd.MaxLength = 4
        Me.txtAAAAEnd.Name = "txtAAAAEnd"
        Me.txtAAAAEnd.Size = New System.Drawing.Size(88, 22)
        Me.txtAAAAEnd.TabIndex = 6
        '
        'txtAAAAIni
        '
        Me.txtAAAAIni.Location = New System.Drawing.Point(503, 24)
        Me.txtAAAAIni.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAAAAIni.MaxLength = 4
        Me.txtAAAAIni.Name = "txtAAAAIni"
        Me.txtAAAAIni.Size = New System.Drawing.Size(88, 22)
        Me.txtAAAAIni.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPExch)
        Me.GroupBox1.Controls.Add(Me.txtPExch)
        Me.GroupBox1.Controls.Add(Me.chkExportNote)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(16, 127)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(634, 55)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'lblPExch
        '
        Me.lblPExch.AutoSize = True
        Me.lblPExch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPExch.Location = New System.Drawing.Point(369, 19)
        Me.lblPExch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPExch.Name = "lblPExch"
        Me.lblPExch.Size = New System.Drawing.Size(126, 16)
        Me.lblPExch.TabIndex = 13
        Me.lblPExch.Text = "Codice di scambio :"
        '
        'txtPExch
        '
        Me.txtPExch.Location = New System.Drawing.Point(503, 16)
        Me.txtPExch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPExch.MaxLength = 10
        Me.txtPExch.Name = "txtPExch"
        Me.txtPExch.Size = New System.Drawing.Size(88, 22)
        Me.txtPExch.TabIndex = 10
        '
        'chkExportNote
        '
        Me.chkExportNote.AutoSize = True
        Me.chkExportNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportNote.Location = New System.Drawing.Point(20, 18)
        Me.chkExportNote.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportNote.Name = "chkExportNote"
        Me.chkExportNote.Size = New System.Drawing.Size(166, 20)
        Me.chkExportNote.TabIndex = 9
        Me.chkExportNote.Text = "Esporta il campo 'Note'"
        Me.chkExportNote.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtBBS)
        Me.GroupBox2.Controls.Add(Me.txtTEL)
        Me.GroupBox2.Controls.Add(Me.txtNAZIONE)
        Me.GroupBox2.Controls.Add(Me.txtCitta)
        Me.GroupBox2.Controls.Add(Me.txtCAP)
        Me.GroupBox2.Controls.Add(Me.txtResAddrA)
        Me.GroupBox2.Controls.Add(Me.txtResCall)
        Me.GroupBox2.Controls.Add(Me.txtResName)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(16, 287)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1035, 159)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Responsible operator"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(671, 126)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 16)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "e mail  :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(669, 96)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 16)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Nazione  :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(344, 96)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Città  :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(669, 34)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 16)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Nominativo  :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(14, 126)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 16)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Telefono  :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(14, 96)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 16)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Cap  :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(14, 66)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 16)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Indirizzo :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(14, 34)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Cognome/Nome :"
        '
        'txtBBS
        '
        Me.txtBBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBS.Location = New System.Drawing.Point(763, 120)
        Me.txtBBS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBBS.MaxLength = 50
        Me.txtBBS.Name = "txtBBS"
        Me.txtBBS.Size = New System.Drawing.Size(251, 22)
        Me.txtBBS.TabIndex = 27
        '
        'txtTEL
        '
        Me.txtTEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTEL.Location = New System.Drawing.Point(136, 120)
        Me.txtTEL.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTEL.MaxLength = 20
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Size = New System.Drawing.Size(146, 22)
        Me.txtTEL.TabIndex = 26
        '
        'txtNAZIONE
        '
        Me.txtNAZIONE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAZIONE.Location = New System.Drawing.Point(763, 90)
        Me.txtNAZIONE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNAZIONE.MaxLength = 50
        Me.txtNAZIONE.Name = "txtNAZIONE"
        Me.txtNAZIONE.Size = New System.Drawing.Size(251, 22)
        Me.txtNAZIONE.TabIndex = 25
        '
        'txtCitta
        '
        Me.txtCitta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitta.Location = New System.Drawing.Point(395, 90)
        Me.txtCitta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCitta.MaxLength = 50
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.Size = New System.Drawing.Size(184, 22)
        Me.txtCitta.TabIndex = 24
        '
        'txtCAP
        '
        Me.txtCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAP.Location = New System.Drawing.Point(136, 90)
        Me.txtCAP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAP.MaxLength = 20
        Me.txtCAP.Name = "txtCAP"
        Me.txtCAP.Size = New System.Drawing.Size(146, 22)
        Me.txtCAP.TabIndex = 23
        '
        'txtResAddrA
        '
        Me.txtResAddrA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResAddrA.Location = New System.Drawing.Point(136, 60)
        Me.txtResAddrA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResAddrA.MaxLength = 75
        Me.txtResAddrA.Name = "txtResAddrA"
        Me.txtResAddrA.Size = New System.Drawing.Size(878, 22)
        Me.txtResAddrA.TabIndex = 22
        '
        'txtResCall
        '
        Me.txtResCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResCall.Location = New System.Drawing.Point(763, 28)
        Me.txtResCall.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResCall.MaxLength = 14
        Me.txtResCall.Name = "txtResCall"
        Me.txtResCall.Size = New System.Drawing.Size(251, 22)
        Me.txtResCall.TabIndex = 21
        '
        'txtResName
        '
        Me.txtResName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResName.Location = New System.Drawing.Point(136, 28)
        Me.txtResName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResName.MaxLength = 75
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Size = New System.Drawing.Size(348, 22)
        Me.txtResName.TabIndex = 20
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.txtHsea)
        Me.GroupBox4.Controls.Add(Me.txtHground)
        Me.GroupBox4.Controls.Add(Me.txtAnt)
        Me.GroupBox4.Controls.Add(Me.txtPWR)
        Me.GroupBox4.Controls.Add(Me.txtRX)
        Me.GroupBox4.Controls.Add(Me.txtTX)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(16, 454)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1035, 96)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Equipment"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(871, 61)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(81, 16)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "e dal mare  :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(646, 31)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 16)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Ricevitore  :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(646, 58)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(109, 16)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "Altezza da terra  :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(226, 61)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 16)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Antenna  :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(17, 61)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 16)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "Pot. (Watt)  :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(17, 34)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 16)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Trasmettitore  :"
        '
        'txtHsea
        '
        Me.txtHsea.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHsea.Location = New System.Drawing.Point(960, 58)
        Me.txtHsea.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHsea.MaxLength = 5
        Me.txtHsea.Name = "txtHsea"
        Me.txtHsea.Size = New System.Drawing.Size(54, 22)
        Me.txtHsea.TabIndex = 35
        '
        'txtHground
        '
        Me.txtHground.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHground.Location = New System.Drawing.Point(763, 58)
        Me.txtHground.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHground.MaxLength = 5
        Me.txtHground.Name = "txtHground"
        Me.txtHground.Size = New System.Drawing.Size(54, 22)
        Me.txtHground.TabIndex = 34
        '
        'txtAnt
        '
        Me.txtAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt.Location = New System.Drawing.Point(300, 58)
        Me.txtAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAnt.MaxLength = 75
        Me.txtAnt.Name = "txtAnt"
        Me.txtAnt.Size = New System.Drawing.Size(269, 22)
        Me.txtAnt.TabIndex = 33
        '
        'txtPWR
        '
        Me.txtPWR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWR.Location = New System.Drawing.Point(136, 58)
        Me.txtPWR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPWR.MaxLength = 10
        Me.txtPWR.Name = "txtPWR"
        Me.txtPWR.Size = New System.Drawing.Size(53, 22)
        Me.txtPWR.TabIndex = 32
        '
        'txtRX
        '
        Me.txtRX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRX.Location = New System.Drawing.Point(763, 28)
        Me.txtRX.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRX.MaxLength = 75
        Me.txtRX.Name = "txtRX"
        Me.txtRX.Size = New System.Drawing.Size(251, 22)
        Me.txtRX.TabIndex = 31
        '
        'txtTX
        '
        Me.txtTX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTX.Location = New System.Drawing.Point(136, 28)
        Me.txtTX.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTX.MaxLength = 75
        Me.txtTX.Name = "txtTX"
        Me.txtTX.Size = New System.Drawing.Size(433, 22)
        Me.txtTX.TabIndex = 30
        '
        'cboBanda
        '
        Me.cboBanda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBanda.FormattingEnabled = True
        Me.cboBanda.Location = New System.Drawing.Point(833, 41)
        Me.cboBanda.Margin = New System.Windows.Forms.Padding(4)
        Me.cboBanda.Name = "cboBanda"
        Me.cboBanda.Size = New System.Drawing.Size(197, 24)
        Me.cboBanda.TabIndex = 7
        '
        'txtCLUB
        '
        Me.txtCLUB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCLUB.Location = New System.Drawing.Point(833, 74)
        Me.txtCLUB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCLUB.MaxLength = 70
        Me.txtCLUB.Name = "txtCLUB"
        Me.txtCLUB.Size = New System.Drawing.Size(197, 22)
        Me.txtCLUB.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(725, 45)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Banda :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(725, 80)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Sezione / Club :"
        '
        'txtAddrContestA
        '
        Me.txtAddrContestA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddrContestA.Location = New System.Drawing.Point(30, 216)
        Me.txtAddrContestA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddrContestA.MaxLength = 75
        Me.txtAddrContestA.Name = "txtAddrContestA"
        Me.txtAddrContestA.Size = New System.Drawing.Size(377, 22)
        Me.txtAddrContestA.TabIndex = 11
        '
        'txtAddrContestB
        '
        Me.txtAddrContestB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddrContestB.Location = New System.Drawing.Point(30, 246)
        Me.txtAddrContestB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddrContestB.MaxLength = 75
        Me.txtAddrContestB.Name = "txtAddrContestB"
        Me.txtAddrContestB.Size = New System.Drawing.Size(377, 22)
        Me.txtAddrContestB.TabIndex = 12
        '
        'txtOper2
        '
        Me.txtOper2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOper2.Location = New System.Drawing.Point(519, 246)
        Me.txtOper2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOper2.MaxLength = 75
        Me.txtOper2.Name = "txtOper2"
        Me.txtOper2.Size = New System.Drawing.Size(511, 22)
        Me.txtOper2.TabIndex = 14
        '
        'txtOper1
        '
        Me.txtOper1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOper1.Location = New System.Drawing.Point(519, 216)
        Me.txtOper1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOper1.MaxLength = 75
        Me.txtOper1.Name = "txtOper1"
        Me.txtOper1.Size = New System.Drawing.Size(511, 22)
        Me.txtOper1.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(28, 196)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Indirizzo del QTH usato durante il contest :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(516, 196)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(254, 16)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Operatori [separati da punto e virgola (;)] :"
        '
        'txtRem1
        '
        Me.txtRem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem1.Location = New System.Drawing.Point(134, 558)
        Me.txtRem1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRem1.MaxLength = 75
        Me.txtRem1.Name = "txtRem1"
        Me.txtRem1.Size = New System.Drawing.Size(451, 22)
        Me.txtRem1.TabIndex = 36
        '
        'txtRem2
        '
        Me.txtRem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem2.Location = New System.Drawing.Point(602, 558)
        Me.txtRem2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRem2.MaxLength = 75
        Me.txtRem2.Name = "txtRem2"
        Me.txtRem2.Size = New System.Drawing.Size(451, 22)
        Me.txtRem2.TabIndex = 37
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(33, 564)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 16)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Note  :"
        '
        'txtExpFile
        '
        Me.txtExpFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpFile.Location = New System.Drawing.Point(171, 604)
        Me.txtExpFile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExpFile.MaxLength = 800
        Me.txtExpFile.Name = "txtExpFile"
        Me.txtExpFile.Size = New System.Drawing.Size(414, 22)
        Me.txtExpFile.TabIndex = 38
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(33, 607)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(132, 16)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "File di destinazione  :"
        '
        'cmdSfoglia
        '
        Me.cmdSfoglia.Location = New System.Drawing.Point(602, 604)
        Me.cmdSfoglia.Name = "cmdSfoglia"
        Me.cmdSfoglia.Size = New System.Drawing.Size(75, 25)
        Me.cmdSfoglia.TabIndex = 39
        Me.cmdSfoglia.Text = "Sfoglia"
        Me.cmdSfoglia.UseVisualStyleBackColor = True
        '
        'chkView
        '
        Me.chkView.AutoSize = True
        Me.chkView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkView.Location = New System.Drawing.Point(36, 645)
        Me.chkView.Margin = New System.Windows.Forms.Padding(4)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(209, 20)
        Me.chkView.TabIndex = 40
        Me.chkView.Text = "Visualizza il file di destinazione"
        Me.chkView.UseVisualStyleBackColor = True
        '
        'frmExpEDI
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1071, 681)
        Me.Controls.Add(Me.chkView)
        Me.Controls.Add(Me.cmdSfoglia)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtExpFile)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtRem2)
        Me.Controls.Add(Me.txtRem1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAddrContestB)
        Me.Controls.Add(Me.txtOper1)
        Me.Controls.Add(Me.txtOper2)
        Me.Controls.Add(Me.txtAddrContestA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCLUB)
        Me.Controls.Add(Me.cboBanda)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExpEDI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export formato EDI (Electronic Data Interchange) raccomandato nei contest IARU R" & _
            "EG 1"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAAAAIni As System.Windows.Forms.TextBox
    Friend WithEvents txtMMEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtGGEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtMMIni As System.Windows.Forms.TextBox
    Friend WithEvents txtGGIni As System.Windows.Forms.TextBox
    Friend WithEvents txtAAAAEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblPExch As System.Windows.Forms.Label
    Friend WithEvents txtPExch As System.Windows.Forms.TextBox
    Friend WithEvents chkExportNote As System.Windows.Forms.CheckBox
    Friend WithEvents cboBanda As System.Windows.Forms.ComboBox
    Friend WithEvents txtCLUB As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAddrContestA As System.Windows.Forms.TextBox
    Friend WithEvents txtAddrContestB As System.Windows.Forms.TextBox
    Friend WithEvents txtOper2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOper1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBBS As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL As System.Windows.Forms.TextBox
    Friend WithEvents txtNAZIONE As System.Windows.Forms.TextBox
    Friend WithEvents txtCitta As System.Windows.Forms.TextBox
    Friend WithEvents txtCAP As System.Windows.Forms.TextBox
    Friend WithEvents txtResAddrA As System.Windows.Forms.TextBox
    Friend WithEvents txtResCall As System.Windows.Forms.TextBox
    Friend WithEvents txtResName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTX As System.Windows.Forms.TextBox
    Friend WithEvents txtHsea As System.Windows.Forms.TextBox
    Friend WithEvents txtHground As System.Windows.Forms.TextBox
    Friend WithEvents txtAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtPWR As System.Windows.Forms.TextBox
    Friend WithEvents txtRX As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtRem1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRem2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtExpFile As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdSfoglia As System.Windows.Forms.Button
    Friend WithEvents chkView As System.Windows.Forms.CheckBox

End Class
