<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContData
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDatGenPROV = New System.Windows.Forms.TextBox()
        Me.txtDatGenLOCATOR = New System.Windows.Forms.TextBox()
        Me.txtDatGenCALL = New System.Windows.Forms.TextBox()
        Me.txtDatGenNAME = New System.Windows.Forms.TextBox()
        Me.txtDatGenADDRESS = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.optSingMulMULTOP = New System.Windows.Forms.RadioButton()
        Me.optSingMulSINGOP = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtContANTENA = New System.Windows.Forms.TextBox()
        Me.txtContWATT = New System.Windows.Forms.TextBox()
        Me.txtContPROV = New System.Windows.Forms.TextBox()
        Me.txtContASL = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtContOPERATORS = New System.Windows.Forms.TextBox()
        Me.txtContRXTX = New System.Windows.Forms.TextBox()
        Me.txtContLOCATION = New System.Windows.Forms.TextBox()
        Me.txtContCONT_LOCATOR = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtContENDMOLT = New System.Windows.Forms.TextBox()
        Me.optMoltCfg3 = New System.Windows.Forms.RadioButton()
        Me.optMoltCfg2 = New System.Windows.Forms.RadioButton()
        Me.optMoltCfg1 = New System.Windows.Forms.RadioButton()
        Me.optMoltCfg0 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optFixPortPORT = New System.Windows.Forms.RadioButton()
        Me.optFixPortFIX = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optBandEHF = New System.Windows.Forms.RadioButton()
        Me.optBandSHF = New System.Windows.Forms.RadioButton()
        Me.optBandUHF = New System.Windows.Forms.RadioButton()
        Me.optBandVHF = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtContCATEGORY = New System.Windows.Forms.TextBox()
        Me.txtContMONTH = New System.Windows.Forms.TextBox()
        Me.txtContYEAR = New System.Windows.Forms.TextBox()
        Me.txtContCONTEST = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(708, 560)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblNominativo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDatGenPROV)
        Me.GroupBox1.Controls.Add(Me.txtDatGenLOCATOR)
        Me.GroupBox1.Controls.Add(Me.txtDatGenCALL)
        Me.GroupBox1.Controls.Add(Me.txtDatGenNAME)
        Me.GroupBox1.Controls.Add(Me.txtDatGenADDRESS)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(833, 91)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati Generali"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(646, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Locatore :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(507, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Provincia :"
        '
        'lblNominativo
        '
        Me.lblNominativo.AutoSize = True
        Me.lblNominativo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNominativo.Location = New System.Drawing.Point(507, 25)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.Size = New System.Drawing.Size(82, 16)
        Me.lblNominativo.TabIndex = 7
        Me.lblNominativo.Text = "Nominativo :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(29, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Indirizzo :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(29, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nome / Cognome :"
        '
        'txtDatGenPROV
        '
        Me.txtDatGenPROV.Location = New System.Drawing.Point(601, 51)
        Me.txtDatGenPROV.Name = "txtDatGenPROV"
        Me.txtDatGenPROV.Size = New System.Drawing.Size(34, 22)
        Me.txtDatGenPROV.TabIndex = 3
        '
        'txtDatGenLOCATOR
        '
        Me.txtDatGenLOCATOR.Location = New System.Drawing.Point(719, 51)
        Me.txtDatGenLOCATOR.Name = "txtDatGenLOCATOR"
        Me.txtDatGenLOCATOR.Size = New System.Drawing.Size(95, 22)
        Me.txtDatGenLOCATOR.TabIndex = 4
        '
        'txtDatGenCALL
        '
        Me.txtDatGenCALL.Location = New System.Drawing.Point(601, 19)
        Me.txtDatGenCALL.Name = "txtDatGenCALL"
        Me.txtDatGenCALL.Size = New System.Drawing.Size(213, 22)
        Me.txtDatGenCALL.TabIndex = 1
        '
        'txtDatGenNAME
        '
        Me.txtDatGenNAME.Location = New System.Drawing.Point(164, 19)
        Me.txtDatGenNAME.Name = "txtDatGenNAME"
        Me.txtDatGenNAME.Size = New System.Drawing.Size(281, 22)
        Me.txtDatGenNAME.TabIndex = 0
        '
        'txtDatGenADDRESS
        '
        Me.txtDatGenADDRESS.Location = New System.Drawing.Point(164, 51)
        Me.txtDatGenADDRESS.Name = "txtDatGenADDRESS"
        Me.txtDatGenADDRESS.Size = New System.Drawing.Size(281, 22)
        Me.txtDatGenADDRESS.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtContANTENA)
        Me.GroupBox2.Controls.Add(Me.txtContWATT)
        Me.GroupBox2.Controls.Add(Me.txtContPROV)
        Me.GroupBox2.Controls.Add(Me.txtContASL)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtContOPERATORS)
        Me.GroupBox2.Controls.Add(Me.txtContRXTX)
        Me.GroupBox2.Controls.Add(Me.txtContLOCATION)
        Me.GroupBox2.Controls.Add(Me.txtContCONT_LOCATOR)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtContCATEGORY)
        Me.GroupBox2.Controls.Add(Me.txtContMONTH)
        Me.GroupBox2.Controls.Add(Me.txtContYEAR)
        Me.GroupBox2.Controls.Add(Me.txtContCONTEST)
        Me.GroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(12, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(833, 399)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dati del Contest"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.optSingMulMULTOP)
        Me.Panel4.Controls.Add(Me.optSingMulSINGOP)
        Me.Panel4.Location = New System.Drawing.Point(11, 159)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(166, 70)
        Me.Panel4.TabIndex = 10
        '
        'optSingMulMULTOP
        '
        Me.optSingMulMULTOP.AutoSize = True
        Me.optSingMulMULTOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSingMulMULTOP.Location = New System.Drawing.Point(27, 38)
        Me.optSingMulMULTOP.Name = "optSingMulMULTOP"
        Me.optSingMulMULTOP.Size = New System.Drawing.Size(117, 20)
        Me.optSingMulMULTOP.TabIndex = 1
        Me.optSingMulMULTOP.TabStop = True
        Me.optSingMulMULTOP.Text = "Multi Operatore"
        Me.optSingMulMULTOP.UseVisualStyleBackColor = True
        '
        'optSingMulSINGOP
        '
        Me.optSingMulSINGOP.AutoSize = True
        Me.optSingMulSINGOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSingMulSINGOP.Location = New System.Drawing.Point(27, 12)
        Me.optSingMulSINGOP.Name = "optSingMulSINGOP"
        Me.optSingMulSINGOP.Size = New System.Drawing.Size(134, 20)
        Me.optSingMulSINGOP.TabIndex = 0
        Me.optSingMulSINGOP.TabStop = True
        Me.optSingMulSINGOP.Text = "Singolo operatore"
        Me.optSingMulSINGOP.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(265, 270)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(170, 16)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "(non utilizzato per il calcolo)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(638, 329)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 16)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Antenna :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(677, 301)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 16)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Asl (m) :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(448, 329)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 16)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "W (out) :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(448, 301)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 16)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Provincia :"
        '
        'txtContANTENA
        '
        Me.txtContANTENA.Location = New System.Drawing.Point(704, 323)
        Me.txtContANTENA.Name = "txtContANTENA"
        Me.txtContANTENA.Size = New System.Drawing.Size(110, 22)
        Me.txtContANTENA.TabIndex = 18
        '
        'txtContWATT
        '
        Me.txtContWATT.Location = New System.Drawing.Point(518, 323)
        Me.txtContWATT.Name = "txtContWATT"
        Me.txtContWATT.Size = New System.Drawing.Size(54, 22)
        Me.txtContWATT.TabIndex = 17
        '
        'txtContPROV
        '
        Me.txtContPROV.Location = New System.Drawing.Point(518, 295)
        Me.txtContPROV.Name = "txtContPROV"
        Me.txtContPROV.Size = New System.Drawing.Size(54, 22)
        Me.txtContPROV.TabIndex = 14
        '
        'txtContASL
        '
        Me.txtContASL.Location = New System.Drawing.Point(738, 295)
        Me.txtContASL.Name = "txtContASL"
        Me.txtContASL.Size = New System.Drawing.Size(76, 22)
        Me.txtContASL.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(12, 357)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Altri operatori :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(11, 329)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "RxTx :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 301)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 16)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Indirizzo stazione :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 273)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Locatore del Contest :"
        '
        'txtContOPERATORS
        '
        Me.txtContOPERATORS.Location = New System.Drawing.Point(164, 351)
        Me.txtContOPERATORS.Name = "txtContOPERATORS"
        Me.txtContOPERATORS.Size = New System.Drawing.Size(650, 22)
        Me.txtContOPERATORS.TabIndex = 19
        '
        'txtContRXTX
        '
        Me.txtContRXTX.Location = New System.Drawing.Point(164, 323)
        Me.txtContRXTX.Name = "txtContRXTX"
        Me.txtContRXTX.Size = New System.Drawing.Size(214, 22)
        Me.txtContRXTX.TabIndex = 16
        '
        'txtContLOCATION
        '
        Me.txtContLOCATION.Location = New System.Drawing.Point(164, 295)
        Me.txtContLOCATION.Name = "txtContLOCATION"
        Me.txtContLOCATION.Size = New System.Drawing.Size(214, 22)
        Me.txtContLOCATION.TabIndex = 13
        '
        'txtContCONT_LOCATOR
        '
        Me.txtContCONT_LOCATOR.Location = New System.Drawing.Point(164, 267)
        Me.txtContCONT_LOCATOR.Name = "txtContCONT_LOCATOR"
        Me.txtContCONT_LOCATOR.Size = New System.Drawing.Size(95, 22)
        Me.txtContCONT_LOCATOR.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtContENDMOLT)
        Me.Panel3.Controls.Add(Me.optMoltCfg3)
        Me.Panel3.Controls.Add(Me.optMoltCfg2)
        Me.Panel3.Controls.Add(Me.optMoltCfg1)
        Me.Panel3.Controls.Add(Me.optMoltCfg0)
        Me.Panel3.Location = New System.Drawing.Point(451, 75)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(363, 154)
        Me.Panel3.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(14, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(253, 16)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Fattore di moltiplicazione su QRB Totale :"
        '
        'txtContENDMOLT
        '
        Me.txtContENDMOLT.Location = New System.Drawing.Point(275, 114)
        Me.txtContENDMOLT.Name = "txtContENDMOLT"
        Me.txtContENDMOLT.Size = New System.Drawing.Size(53, 22)
        Me.txtContENDMOLT.TabIndex = 5
        '
        'optMoltCfg3
        '
        Me.optMoltCfg3.AutoSize = True
        Me.optMoltCfg3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMoltCfg3.Location = New System.Drawing.Point(13, 88)
        Me.optMoltCfg3.Name = "optMoltCfg3"
        Me.optMoltCfg3.Size = New System.Drawing.Size(168, 20)
        Me.optMoltCfg3.TabIndex = 4
        Me.optMoltCfg3.TabStop = True
        Me.optMoltCfg3.Text = "Moltiplicatori = Nessuno"
        Me.optMoltCfg3.UseVisualStyleBackColor = True
        '
        'optMoltCfg2
        '
        Me.optMoltCfg2.AutoSize = True
        Me.optMoltCfg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMoltCfg2.Location = New System.Drawing.Point(13, 62)
        Me.optMoltCfg2.Name = "optMoltCfg2"
        Me.optMoltCfg2.Size = New System.Drawing.Size(281, 20)
        Me.optMoltCfg2.TabIndex = 3
        Me.optMoltCfg2.TabStop = True
        Me.optMoltCfg2.Text = "Moltiplicatori = Quadratoni + Molt. aggiuntivi"
        Me.optMoltCfg2.UseVisualStyleBackColor = True
        '
        'optMoltCfg1
        '
        Me.optMoltCfg1.AutoSize = True
        Me.optMoltCfg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMoltCfg1.Location = New System.Drawing.Point(13, 36)
        Me.optMoltCfg1.Name = "optMoltCfg1"
        Me.optMoltCfg1.Size = New System.Drawing.Size(249, 20)
        Me.optMoltCfg1.TabIndex = 2
        Me.optMoltCfg1.TabStop = True
        Me.optMoltCfg1.Text = "Moltiplicatori = Moltiplicatori aggiuntivi"
        Me.optMoltCfg1.UseVisualStyleBackColor = True
        '
        'optMoltCfg0
        '
        Me.optMoltCfg0.AutoSize = True
        Me.optMoltCfg0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMoltCfg0.Location = New System.Drawing.Point(13, 10)
        Me.optMoltCfg0.Name = "optMoltCfg0"
        Me.optMoltCfg0.Size = New System.Drawing.Size(180, 20)
        Me.optMoltCfg0.TabIndex = 1
        Me.optMoltCfg0.TabStop = True
        Me.optMoltCfg0.Text = "Moltiplicatori = Quadratoni"
        Me.optMoltCfg0.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.optFixPortPORT)
        Me.Panel2.Controls.Add(Me.optFixPortFIX)
        Me.Panel2.Location = New System.Drawing.Point(202, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(153, 70)
        Me.Panel2.TabIndex = 9
        '
        'optFixPortPORT
        '
        Me.optFixPortPORT.AutoSize = True
        Me.optFixPortPORT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFixPortPORT.Location = New System.Drawing.Point(27, 38)
        Me.optFixPortPORT.Name = "optFixPortPORT"
        Me.optFixPortPORT.Size = New System.Drawing.Size(75, 20)
        Me.optFixPortPORT.TabIndex = 1
        Me.optFixPortPORT.TabStop = True
        Me.optFixPortPORT.Text = "Portatile"
        Me.optFixPortPORT.UseVisualStyleBackColor = True
        '
        'optFixPortFIX
        '
        Me.optFixPortFIX.AutoSize = True
        Me.optFixPortFIX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFixPortFIX.Location = New System.Drawing.Point(27, 12)
        Me.optFixPortFIX.Name = "optFixPortFIX"
        Me.optFixPortFIX.Size = New System.Drawing.Size(59, 20)
        Me.optFixPortFIX.TabIndex = 0
        Me.optFixPortFIX.TabStop = True
        Me.optFixPortFIX.Text = "Fisso"
        Me.optFixPortFIX.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.optBandEHF)
        Me.Panel1.Controls.Add(Me.optBandSHF)
        Me.Panel1.Controls.Add(Me.optBandUHF)
        Me.Panel1.Controls.Add(Me.optBandVHF)
        Me.Panel1.Location = New System.Drawing.Point(11, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(166, 70)
        Me.Panel1.TabIndex = 8
        '
        'optBandEHF
        '
        Me.optBandEHF.AutoSize = True
        Me.optBandEHF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBandEHF.Location = New System.Drawing.Point(86, 38)
        Me.optBandEHF.Name = "optBandEHF"
        Me.optBandEHF.Size = New System.Drawing.Size(53, 20)
        Me.optBandEHF.TabIndex = 4
        Me.optBandEHF.TabStop = True
        Me.optBandEHF.Text = "EHF"
        Me.optBandEHF.UseVisualStyleBackColor = True
        '
        'optBandSHF
        '
        Me.optBandSHF.AutoSize = True
        Me.optBandSHF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBandSHF.Location = New System.Drawing.Point(86, 12)
        Me.optBandSHF.Name = "optBandSHF"
        Me.optBandSHF.Size = New System.Drawing.Size(53, 20)
        Me.optBandSHF.TabIndex = 3
        Me.optBandSHF.TabStop = True
        Me.optBandSHF.Text = "SHF"
        Me.optBandSHF.UseVisualStyleBackColor = True
        '
        'optBandUHF
        '
        Me.optBandUHF.AutoSize = True
        Me.optBandUHF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBandUHF.Location = New System.Drawing.Point(21, 38)
        Me.optBandUHF.Name = "optBandUHF"
        Me.optBandUHF.Size = New System.Drawing.Size(54, 20)
        Me.optBandUHF.TabIndex = 2
        Me.optBandUHF.TabStop = True
        Me.optBandUHF.Text = "UHF"
        Me.optBandUHF.UseVisualStyleBackColor = True
        '
        'optBandVHF
        '
        Me.optBandVHF.AutoSize = True
        Me.optBandVHF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBandVHF.Location = New System.Drawing.Point(22, 12)
        Me.optBandVHF.Name = "optBandVHF"
        Me.optBandVHF.Size = New System.Drawing.Size(53, 20)
        Me.optBandVHF.TabIndex = 1
        Me.optBandVHF.TabStop = True
        Me.optBandVHF.Text = "VHF"
        Me.optBandVHF.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(641, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Categoria"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(462, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Mese"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(290, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Anno"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Contest"
        '
        'txtContCATEGORY
        '
        Me.txtContCATEGORY.Location = New System.Drawing.Point(714, 33)
        Me.txtContCATEGORY.Name = "txtContCATEGORY"
        Me.txtContCATEGORY.Size = New System.Drawing.Size(100, 22)
        Me.txtContCATEGORY.TabIndex = 3
        '
        'txtContMONTH
        '
        Me.txtContMONTH.Location = New System.Drawing.Point(510, 33)
        Me.txtContMONTH.Name = "txtContMONTH"
        Me.txtContMONTH.Size = New System.Drawing.Size(100, 22)
        Me.txtContMONTH.TabIndex = 2
        '
        'txtContYEAR
        '
        Me.txtContYEAR.Location = New System.Drawing.Point(335, 33)
        Me.txtContYEAR.Name = "txtContYEAR"
        Me.txtContYEAR.Size = New System.Drawing.Size(75, 22)
        Me.txtContYEAR.TabIndex = 1
        '
        'txtContCONTEST
        '
        Me.txtContCONTEST.Location = New System.Drawing.Point(65, 33)
        Me.txtContCONTEST.Name = "txtContCONTEST"
        Me.txtContCONTEST.Size = New System.Drawing.Size(185, 22)
        Me.txtContCONTEST.TabIndex = 0
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(827, 378)
        Me.ShapeContainer1.TabIndex = 11
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 11
        Me.LineShape1.X2 = 814
        Me.LineShape1.Y1 = 227
        Me.LineShape1.Y2 = 227
        '
        'frmContData
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(866, 601)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dati del Contest"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDatGenNAME As System.Windows.Forms.TextBox
    Friend WithEvents txtDatGenADDRESS As System.Windows.Forms.TextBox
    Friend WithEvents txtDatGenPROV As System.Windows.Forms.TextBox
    Friend WithEvents txtDatGenLOCATOR As System.Windows.Forms.TextBox
    Friend WithEvents txtDatGenCALL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNominativo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtContCATEGORY As System.Windows.Forms.TextBox
    Friend WithEvents txtContMONTH As System.Windows.Forms.TextBox
    Friend WithEvents txtContYEAR As System.Windows.Forms.TextBox
    Friend WithEvents txtContCONTEST As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optFixPortFIX As System.Windows.Forms.RadioButton
    Friend WithEvents optBandUHF As System.Windows.Forms.RadioButton
    Friend WithEvents optBandVHF As System.Windows.Forms.RadioButton
    Friend WithEvents optBandEHF As System.Windows.Forms.RadioButton
    Friend WithEvents optBandSHF As System.Windows.Forms.RadioButton
    Friend WithEvents optFixPortPORT As System.Windows.Forms.RadioButton
    Friend WithEvents optMoltCfg3 As System.Windows.Forms.RadioButton
    Friend WithEvents optMoltCfg2 As System.Windows.Forms.RadioButton
    Friend WithEvents optMoltCfg1 As System.Windows.Forms.RadioButton
    Friend WithEvents optMoltCfg0 As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtContOPERATORS As System.Windows.Forms.TextBox
    Friend WithEvents txtContRXTX As System.Windows.Forms.TextBox
    Friend WithEvents txtContLOCATION As System.Windows.Forms.TextBox
    Friend WithEvents txtContCONT_LOCATOR As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtContANTENA As System.Windows.Forms.TextBox
    Friend WithEvents txtContWATT As System.Windows.Forms.TextBox
    Friend WithEvents txtContPROV As System.Windows.Forms.TextBox
    Friend WithEvents txtContASL As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtContENDMOLT As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optSingMulMULTOP As System.Windows.Forms.RadioButton
    Friend WithEvents optSingMulSINGOP As System.Windows.Forms.RadioButton

End Class
