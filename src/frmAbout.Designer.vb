<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.pannello = New System.Windows.Forms.Panel()
        Me.lblBuild = New System.Windows.Forms.Label()
        Me.lblVersione = New System.Windows.Forms.Label()
        Me.lblNamePRG = New System.Windows.Forms.Label()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.txtPropertyfile = New System.Windows.Forms.TextBox()
        Me.txtShare = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pannello.SuspendLayout()
        Me.panInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(628, 484)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(91, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(12, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'pannello
        '
        Me.pannello.Controls.Add(Me.lblBuild)
        Me.pannello.Controls.Add(Me.lblVersione)
        Me.pannello.Controls.Add(Me.lblNamePRG)
        Me.pannello.Location = New System.Drawing.Point(53, 38)
        Me.pannello.Name = "pannello"
        Me.pannello.Size = New System.Drawing.Size(603, 127)
        Me.pannello.TabIndex = 1
        '
        'lblBuild
        '
        Me.lblBuild.AutoSize = True
        Me.lblBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuild.Location = New System.Drawing.Point(213, 91)
        Me.lblBuild.Name = "lblBuild"
        Me.lblBuild.Size = New System.Drawing.Size(38, 16)
        Me.lblBuild.TabIndex = 3
        Me.lblBuild.Text = "Build"
        '
        'lblVersione
        '
        Me.lblVersione.AutoSize = True
        Me.lblVersione.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersione.Location = New System.Drawing.Point(54, 84)
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Size = New System.Drawing.Size(97, 25)
        Me.lblVersione.TabIndex = 2
        Me.lblVersione.Text = "Versione"
        '
        'lblNamePRG
        '
        Me.lblNamePRG.AutoSize = True
        Me.lblNamePRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNamePRG.Location = New System.Drawing.Point(35, 11)
        Me.lblNamePRG.Name = "lblNamePRG"
        Me.lblNamePRG.Size = New System.Drawing.Size(526, 73)
        Me.lblNamePRG.TabIndex = 0
        Me.lblNamePRG.Text = "CONTEST Assist"
        '
        'panInfo
        '
        Me.panInfo.Controls.Add(Me.txtPropertyfile)
        Me.panInfo.Location = New System.Drawing.Point(3, 414)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(716, 64)
        Me.panInfo.TabIndex = 3
        Me.panInfo.Visible = False
        '
        'txtPropertyfile
        '
        Me.txtPropertyfile.Location = New System.Drawing.Point(9, 3)
        Me.txtPropertyfile.Multiline = True
        Me.txtPropertyfile.Name = "txtPropertyfile"
        Me.txtPropertyfile.Size = New System.Drawing.Size(690, 58)
        Me.txtPropertyfile.TabIndex = 3
        '
        'txtShare
        '
        Me.txtShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShare.Location = New System.Drawing.Point(53, 188)
        Me.txtShare.Multiline = True
        Me.txtShare.Name = "txtShare"
        Me.txtShare.ReadOnly = True
        Me.txtShare.Size = New System.Drawing.Size(603, 157)
        Me.txtShare.TabIndex = 4
        Me.txtShare.Text = "freeware text"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 525)
        Me.Controls.Add(Me.txtShare)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.pannello)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.MediumBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CONTEST  Assist"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pannello.ResumeLayout(False)
        Me.pannello.PerformLayout()
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents pannello As System.Windows.Forms.Panel
    Friend WithEvents lblNamePRG As System.Windows.Forms.Label
    Friend WithEvents lblVersione As System.Windows.Forms.Label
    Friend WithEvents panInfo As System.Windows.Forms.Panel
    Friend WithEvents txtPropertyfile As System.Windows.Forms.TextBox
    Friend WithEvents txtShare As System.Windows.Forms.TextBox
    Friend WithEvents lblBuild As System.Windows.Forms.Label

End Class
