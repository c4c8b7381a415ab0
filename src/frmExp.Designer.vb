<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExp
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
        Me.grpTipi = New System.Windows.Forms.GroupBox()
        Me.optExpADIF = New System.Windows.Forms.RadioButton()
        Me.optExpCSV = New System.Windows.Forms.RadioButton()
        Me.optExpASCII = New System.Windows.Forms.RadioButton()
        Me.cmdSfoglia = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtExpFile = New System.Windows.Forms.TextBox()
        Me.chkView = New System.Windows.Forms.CheckBox()
        Me.chkMoveNote = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpTipi.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(505, 341)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(211, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(5, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(95, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Esegui Export"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(110, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(96, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Chiudi"
        '
        'grpTipi
        '
        Me.grpTipi.Controls.Add(Me.optExpADIF)
        Me.grpTipi.Controls.Add(Me.optExpCSV)
        Me.grpTipi.Controls.Add(Me.optExpASCII)
        Me.grpTipi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTipi.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpTipi.Location = New System.Drawing.Point(36, 31)
        Me.grpTipi.Margin = New System.Windows.Forms.Padding(4)
        Me.grpTipi.Name = "grpTipi"
        Me.grpTipi.Padding = New System.Windows.Forms.Padding(4)
        Me.grpTipi.Size = New System.Drawing.Size(637, 126)
        Me.grpTipi.TabIndex = 6
        Me.grpTipi.TabStop = False
        Me.grpTipi.Text = "Formato Export"
        '
        'optExpADIF
        '
        Me.optExpADIF.AutoSize = True
        Me.optExpADIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optExpADIF.Location = New System.Drawing.Point(38, 83)
        Me.optExpADIF.Name = "optExpADIF"
        Me.optExpADIF.Size = New System.Drawing.Size(56, 20)
        Me.optExpADIF.TabIndex = 2
        Me.optExpADIF.Text = "ADIF"
        Me.optExpADIF.UseVisualStyleBackColor = True
        '
        'optExpCSV
        '
        Me.optExpCSV.AutoSize = True
        Me.optExpCSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optExpCSV.Location = New System.Drawing.Point(38, 57)
        Me.optExpCSV.Name = "optExpCSV"
        Me.optExpCSV.Size = New System.Drawing.Size(397, 20)
        Me.optExpCSV.TabIndex = 1
        Me.optExpCSV.Text = "CSV (separatore :  virgola  - separatore di testo : doppio apice)"
        Me.optExpCSV.UseVisualStyleBackColor = True
        '
        'optExpASCII
        '
        Me.optExpASCII.AutoSize = True
        Me.optExpASCII.Checked = True
        Me.optExpASCII.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optExpASCII.Location = New System.Drawing.Point(38, 31)
        Me.optExpASCII.Name = "optExpASCII"
        Me.optExpASCII.Size = New System.Drawing.Size(210, 20)
        Me.optExpASCII.TabIndex = 0
        Me.optExpASCII.TabStop = True
        Me.optExpASCII.Text = "ASCII (campi a larghezza fissa)"
        Me.optExpASCII.UseVisualStyleBackColor = True
        '
        'cmdSfoglia
        '
        Me.cmdSfoglia.Location = New System.Drawing.Point(636, 222)
        Me.cmdSfoglia.Name = "cmdSfoglia"
        Me.cmdSfoglia.Size = New System.Drawing.Size(75, 25)
        Me.cmdSfoglia.TabIndex = 42
        Me.cmdSfoglia.Text = "Sfoglia"
        Me.cmdSfoglia.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(39, 226)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(132, 16)
        Me.Label29.TabIndex = 40
        Me.Label29.Text = "File di destinazione  :"
        '
        'txtExpFile
        '
        Me.txtExpFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpFile.Location = New System.Drawing.Point(177, 223)
        Me.txtExpFile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExpFile.MaxLength = 800
        Me.txtExpFile.Name = "txtExpFile"
        Me.txtExpFile.Size = New System.Drawing.Size(428, 22)
        Me.txtExpFile.TabIndex = 41
        '
        'chkView
        '
        Me.chkView.AutoSize = True
        Me.chkView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkView.Location = New System.Drawing.Point(42, 325)
        Me.chkView.Margin = New System.Windows.Forms.Padding(4)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(209, 20)
        Me.chkView.TabIndex = 43
        Me.chkView.Text = "Visualizza il file di destinazione"
        Me.chkView.UseVisualStyleBackColor = True
        '
        'chkMoveNote
        '
        Me.chkMoveNote.AutoSize = True
        Me.chkMoveNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMoveNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveNote.Location = New System.Drawing.Point(42, 297)
        Me.chkMoveNote.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMoveNote.Name = "chkMoveNote"
        Me.chkMoveNote.Size = New System.Drawing.Size(341, 20)
        Me.chkMoveNote.TabIndex = 10
        Me.chkMoveNote.Text = "Copia il campo 'Note' sul campo 'Nome' del file ADIF"
        Me.chkMoveNote.UseVisualStyleBackColor = True
        Me.chkMoveNote.Visible = False
        '
        'frmExp
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(728, 382)
        Me.Controls.Add(Me.chkMoveNote)
        Me.Controls.Add(Me.chkView)
        Me.Controls.Add(Me.cmdSfoglia)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtExpFile)
        Me.Controls.Add(Me.grpTipi)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export Log"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpTipi.ResumeLayout(False)
        Me.grpTipi.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grpTipi As System.Windows.Forms.GroupBox
    Friend WithEvents optExpCSV As System.Windows.Forms.RadioButton
    Friend WithEvents optExpASCII As System.Windows.Forms.RadioButton
    Friend WithEvents optExpADIF As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSfoglia As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtExpFile As System.Windows.Forms.TextBox
    Friend WithEvents chkView As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoveNote As System.Windows.Forms.CheckBox

End Class
