<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreference
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkFREERENUM = New System.Windows.Forms.CheckBox()
        Me.chkVIEWINFO = New System.Windows.Forms.CheckBox()
        Me.chkAUTOSAVE = New System.Windows.Forms.CheckBox()
        Me.chkAUTOHOUR = New System.Windows.Forms.CheckBox()
        Me.txtPrefLoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTZ = New System.Windows.Forms.TextBox()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkEDNOTE = New System.Windows.Forms.CheckBox()
        Me.chkEDMOLT = New System.Windows.Forms.CheckBox()
        Me.chkEDRST = New System.Windows.Forms.CheckBox()
        Me.chkEDMODE = New System.Windows.Forms.CheckBox()
        Me.chkEDBAND = New System.Windows.Forms.CheckBox()
        Me.chkEDHOUR = New System.Windows.Forms.CheckBox()
        Me.chkEDDATE = New System.Windows.Forms.CheckBox()
        Me.chkEDRSTD = New System.Windows.Forms.CheckBox()
        Me.chkEDQSO = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRapOpz = New System.Windows.Forms.TextBox()
        Me.txtRapRST = New System.Windows.Forms.TextBox()
        Me.txtEditPRG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(334, 554)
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
        Me.OK_Button.TabIndex = 26
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 27
        Me.Cancel_Button.Text = "Annulla"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkFREERENUM)
        Me.GroupBox1.Controls.Add(Me.chkVIEWINFO)
        Me.GroupBox1.Controls.Add(Me.chkAUTOSAVE)
        Me.GroupBox1.Controls.Add(Me.chkAUTOHOUR)
        Me.GroupBox1.Controls.Add(Me.txtPrefLoc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTZ)
        Me.GroupBox1.Controls.Add(Me.txtMin)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 222)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opzioni del Log"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(168, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Timezone Offset :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(358, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "minuti"
        '
        'chkFREERENUM
        '
        Me.chkFREERENUM.AutoSize = True
        Me.chkFREERENUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFREERENUM.Location = New System.Drawing.Point(15, 177)
        Me.chkFREERENUM.Name = "chkFREERENUM"
        Me.chkFREERENUM.Size = New System.Drawing.Size(156, 20)
        Me.chkFREERENUM.TabIndex = 7
        Me.chkFREERENUM.Text = "Numera a partire da 1"
        Me.chkFREERENUM.UseVisualStyleBackColor = True
        '
        'chkVIEWINFO
        '
        Me.chkVIEWINFO.AutoSize = True
        Me.chkVIEWINFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVIEWINFO.Location = New System.Drawing.Point(15, 151)
        Me.chkVIEWINFO.Name = "chkVIEWINFO"
        Me.chkVIEWINFO.Size = New System.Drawing.Size(122, 20)
        Me.chkVIEWINFO.TabIndex = 6
        Me.chkVIEWINFO.Text = "Abilita Help Log"
        Me.chkVIEWINFO.UseVisualStyleBackColor = True
        '
        'chkAUTOSAVE
        '
        Me.chkAUTOSAVE.AutoSize = True
        Me.chkAUTOSAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAUTOSAVE.Location = New System.Drawing.Point(15, 59)
        Me.chkAUTOSAVE.Name = "chkAUTOSAVE"
        Me.chkAUTOSAVE.Size = New System.Drawing.Size(201, 20)
        Me.chkAUTOSAVE.TabIndex = 3
        Me.chkAUTOSAVE.Text = "Salva in automatico dopo --->"
        Me.chkAUTOSAVE.UseVisualStyleBackColor = True
        '
        'chkAUTOHOUR
        '
        Me.chkAUTOHOUR.AutoSize = True
        Me.chkAUTOHOUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAUTOHOUR.Location = New System.Drawing.Point(15, 31)
        Me.chkAUTOHOUR.Name = "chkAUTOHOUR"
        Me.chkAUTOHOUR.Size = New System.Drawing.Size(131, 20)
        Me.chkAUTOHOUR.TabIndex = 1
        Me.chkAUTOHOUR.Text = "Ora in automatico"
        Me.chkAUTOHOUR.UseVisualStyleBackColor = True
        '
        'txtPrefLoc
        '
        Me.txtPrefLoc.Location = New System.Drawing.Point(285, 85)
        Me.txtPrefLoc.Name = "txtPrefLoc"
        Me.txtPrefLoc.Size = New System.Drawing.Size(67, 22)
        Me.txtPrefLoc.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Prefisso locatore del corrispondente :"
        '
        'txtTZ
        '
        Me.txtTZ.Location = New System.Drawing.Point(285, 29)
        Me.txtTZ.Name = "txtTZ"
        Me.txtTZ.Size = New System.Drawing.Size(67, 22)
        Me.txtTZ.TabIndex = 2
        '
        'txtMin
        '
        Me.txtMin.Location = New System.Drawing.Point(285, 57)
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(67, 22)
        Me.txtMin.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkEDNOTE)
        Me.GroupBox2.Controls.Add(Me.chkEDMOLT)
        Me.GroupBox2.Controls.Add(Me.chkEDRST)
        Me.GroupBox2.Controls.Add(Me.chkEDMODE)
        Me.GroupBox2.Controls.Add(Me.chkEDBAND)
        Me.GroupBox2.Controls.Add(Me.chkEDHOUR)
        Me.GroupBox2.Controls.Add(Me.chkEDDATE)
        Me.GroupBox2.Controls.Add(Me.chkEDRSTD)
        Me.GroupBox2.Controls.Add(Me.chkEDQSO)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(465, 122)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Modifica dati del QSO"
        '
        'chkEDNOTE
        '
        Me.chkEDNOTE.AutoSize = True
        Me.chkEDNOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDNOTE.Location = New System.Drawing.Point(15, 83)
        Me.chkEDNOTE.Name = "chkEDNOTE"
        Me.chkEDNOTE.Size = New System.Drawing.Size(56, 20)
        Me.chkEDNOTE.TabIndex = 21
        Me.chkEDNOTE.Text = "Note"
        Me.chkEDNOTE.UseVisualStyleBackColor = True
        '
        'chkEDMOLT
        '
        Me.chkEDMOLT.AutoSize = True
        Me.chkEDMOLT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDMOLT.Location = New System.Drawing.Point(374, 57)
        Me.chkEDMOLT.Name = "chkEDMOLT"
        Me.chkEDMOLT.Size = New System.Drawing.Size(60, 20)
        Me.chkEDMOLT.TabIndex = 20
        Me.chkEDMOLT.Text = "FMolt"
        Me.chkEDMOLT.UseVisualStyleBackColor = True
        '
        'chkEDRST
        '
        Me.chkEDRST.AutoSize = True
        Me.chkEDRST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDRST.Location = New System.Drawing.Point(263, 57)
        Me.chkEDRST.Name = "chkEDRST"
        Me.chkEDRST.Size = New System.Drawing.Size(105, 20)
        Me.chkEDRST.TabIndex = 19
        Me.chkEDRST.Text = "RST ricevuto"
        Me.chkEDRST.UseVisualStyleBackColor = True
        '
        'chkEDMODE
        '
        Me.chkEDMODE.AutoSize = True
        Me.chkEDMODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDMODE.Location = New System.Drawing.Point(151, 58)
        Me.chkEDMODE.Name = "chkEDMODE"
        Me.chkEDMODE.Size = New System.Drawing.Size(62, 20)
        Me.chkEDMODE.TabIndex = 18
        Me.chkEDMODE.Text = "Modo"
        Me.chkEDMODE.UseVisualStyleBackColor = True
        '
        'chkEDBAND
        '
        Me.chkEDBAND.AutoSize = True
        Me.chkEDBAND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDBAND.Location = New System.Drawing.Point(15, 57)
        Me.chkEDBAND.Name = "chkEDBAND"
        Me.chkEDBAND.Size = New System.Drawing.Size(70, 20)
        Me.chkEDBAND.TabIndex = 17
        Me.chkEDBAND.Text = "Banda "
        Me.chkEDBAND.UseVisualStyleBackColor = True
        '
        'chkEDHOUR
        '
        Me.chkEDHOUR.AutoSize = True
        Me.chkEDHOUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDHOUR.Location = New System.Drawing.Point(373, 31)
        Me.chkEDHOUR.Name = "chkEDHOUR"
        Me.chkEDHOUR.Size = New System.Drawing.Size(49, 20)
        Me.chkEDHOUR.TabIndex = 16
        Me.chkEDHOUR.Text = "Ora"
        Me.chkEDHOUR.UseVisualStyleBackColor = True
        '
        'chkEDDATE
        '
        Me.chkEDDATE.AutoSize = True
        Me.chkEDDATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDDATE.Location = New System.Drawing.Point(263, 32)
        Me.chkEDDATE.Name = "chkEDDATE"
        Me.chkEDDATE.Size = New System.Drawing.Size(56, 20)
        Me.chkEDDATE.TabIndex = 15
        Me.chkEDDATE.Text = "Data"
        Me.chkEDDATE.UseVisualStyleBackColor = True
        '
        'chkEDRSTD
        '
        Me.chkEDRSTD.AutoSize = True
        Me.chkEDRSTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDRSTD.Location = New System.Drawing.Point(151, 32)
        Me.chkEDRSTD.Name = "chkEDRSTD"
        Me.chkEDRSTD.Size = New System.Drawing.Size(85, 20)
        Me.chkEDRSTD.TabIndex = 14
        Me.chkEDRSTD.Text = "RST dato"
        Me.chkEDRSTD.UseVisualStyleBackColor = True
        '
        'chkEDQSO
        '
        Me.chkEDQSO.AutoSize = True
        Me.chkEDQSO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEDQSO.Location = New System.Drawing.Point(15, 31)
        Me.chkEDQSO.Name = "chkEDQSO"
        Me.chkEDQSO.Size = New System.Drawing.Size(130, 20)
        Me.chkEDQSO.TabIndex = 13
        Me.chkEDQSO.Text = "Progressivo dato"
        Me.chkEDQSO.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtRapOpz)
        Me.GroupBox3.Controls.Add(Me.txtRapRST)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(15, 398)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(465, 99)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rapporto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(22, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(326, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "RST              + Progressivo      + Locatore  +       Opzione"
        '
        'txtRapOpz
        '
        Me.txtRapOpz.Location = New System.Drawing.Point(293, 59)
        Me.txtRapOpz.Name = "txtRapOpz"
        Me.txtRapOpz.Size = New System.Drawing.Size(126, 22)
        Me.txtRapOpz.TabIndex = 23
        '
        'txtRapRST
        '
        Me.txtRapRST.Location = New System.Drawing.Point(25, 59)
        Me.txtRapRST.Name = "txtRapRST"
        Me.txtRapRST.Size = New System.Drawing.Size(57, 22)
        Me.txtRapRST.TabIndex = 22
        '
        'txtEditPRG
        '
        Me.txtEditPRG.Location = New System.Drawing.Point(94, 518)
        Me.txtEditPRG.Name = "txtEditPRG"
        Me.txtEditPRG.Size = New System.Drawing.Size(340, 20)
        Me.txtEditPRG.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 522)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Editor :"
        '
        'frmPreference
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(492, 595)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEditPRG)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreference"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferenze"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFREERENUM As System.Windows.Forms.CheckBox
    Friend WithEvents chkVIEWINFO As System.Windows.Forms.CheckBox
    Friend WithEvents chkAUTOSAVE As System.Windows.Forms.CheckBox
    Friend WithEvents chkAUTOHOUR As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrefLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTZ As System.Windows.Forms.TextBox
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEDQSO As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDRSTD As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDNOTE As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDMOLT As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDRST As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDMODE As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDBAND As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDHOUR As System.Windows.Forms.CheckBox
    Friend WithEvents chkEDDATE As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRapOpz As System.Windows.Forms.TextBox
    Friend WithEvents txtRapRST As System.Windows.Forms.TextBox
    Friend WithEvents txtEditPRG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
