<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ROMfinder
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
        Me.googleLINK = New System.Windows.Forms.Button()
        Me.emuparadiseLINK = New System.Windows.Forms.Button()
        Me.loveromsLINK = New System.Windows.Forms.Button()
        Me.romhustlerLINK = New System.Windows.Forms.Button()
        Me.freeromsLINK = New System.Windows.Forms.Button()
        Me.doperomsLINK = New System.Windows.Forms.Button()
        Me.RomLinksExit = New System.Windows.Forms.Button()
        Me.txtpbx = New System.Windows.Forms.TextBox()
        Me.enterpass = New System.Windows.Forms.Button()
        Me.passNO = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'googleLINK
        '
        Me.googleLINK.Location = New System.Drawing.Point(13, 13)
        Me.googleLINK.Name = "googleLINK"
        Me.googleLINK.Size = New System.Drawing.Size(259, 23)
        Me.googleLINK.TabIndex = 0
        Me.googleLINK.Text = "Google it!"
        Me.googleLINK.UseVisualStyleBackColor = True
        '
        'emuparadiseLINK
        '
        Me.emuparadiseLINK.Location = New System.Drawing.Point(13, 43)
        Me.emuparadiseLINK.Name = "emuparadiseLINK"
        Me.emuparadiseLINK.Size = New System.Drawing.Size(259, 23)
        Me.emuparadiseLINK.TabIndex = 1
        Me.emuparadiseLINK.Text = "EMU Paradise"
        Me.emuparadiseLINK.UseVisualStyleBackColor = True
        '
        'loveromsLINK
        '
        Me.loveromsLINK.Location = New System.Drawing.Point(13, 73)
        Me.loveromsLINK.Name = "loveromsLINK"
        Me.loveromsLINK.Size = New System.Drawing.Size(259, 23)
        Me.loveromsLINK.TabIndex = 2
        Me.loveromsLINK.Text = "Love Roms"
        Me.loveromsLINK.UseVisualStyleBackColor = True
        '
        'romhustlerLINK
        '
        Me.romhustlerLINK.Location = New System.Drawing.Point(13, 103)
        Me.romhustlerLINK.Name = "romhustlerLINK"
        Me.romhustlerLINK.Size = New System.Drawing.Size(259, 23)
        Me.romhustlerLINK.TabIndex = 3
        Me.romhustlerLINK.Text = "ROM Hustler"
        Me.romhustlerLINK.UseVisualStyleBackColor = True
        '
        'freeromsLINK
        '
        Me.freeromsLINK.Location = New System.Drawing.Point(13, 133)
        Me.freeromsLINK.Name = "freeromsLINK"
        Me.freeromsLINK.Size = New System.Drawing.Size(259, 23)
        Me.freeromsLINK.TabIndex = 4
        Me.freeromsLINK.Text = "FreeRoms"
        Me.freeromsLINK.UseVisualStyleBackColor = True
        '
        'doperomsLINK
        '
        Me.doperomsLINK.Location = New System.Drawing.Point(13, 163)
        Me.doperomsLINK.Name = "doperomsLINK"
        Me.doperomsLINK.Size = New System.Drawing.Size(259, 23)
        Me.doperomsLINK.TabIndex = 5
        Me.doperomsLINK.Text = "Dope ROMs"
        Me.doperomsLINK.UseVisualStyleBackColor = True
        '
        'RomLinksExit
        '
        Me.RomLinksExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RomLinksExit.Location = New System.Drawing.Point(13, 193)
        Me.RomLinksExit.Name = "RomLinksExit"
        Me.RomLinksExit.Size = New System.Drawing.Size(259, 23)
        Me.RomLinksExit.TabIndex = 6
        Me.RomLinksExit.Text = "EXIT"
        Me.RomLinksExit.UseVisualStyleBackColor = True
        '
        'txtpbx
        '
        Me.txtpbx.Location = New System.Drawing.Point(13, 72)
        Me.txtpbx.Name = "txtpbx"
        Me.txtpbx.Size = New System.Drawing.Size(259, 20)
        Me.txtpbx.TabIndex = 7
        Me.txtpbx.Text = "ENTER PASSWORD"
        Me.txtpbx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'enterpass
        '
        Me.enterpass.Location = New System.Drawing.Point(13, 99)
        Me.enterpass.Name = "enterpass"
        Me.enterpass.Size = New System.Drawing.Size(259, 23)
        Me.enterpass.TabIndex = 8
        Me.enterpass.Text = "Enter"
        Me.enterpass.UseVisualStyleBackColor = True
        '
        'passNO
        '
        Me.passNO.AutoSize = True
        Me.passNO.Location = New System.Drawing.Point(77, 48)
        Me.passNO.Name = "passNO"
        Me.passNO.Size = New System.Drawing.Size(136, 13)
        Me.passNO.TabIndex = 9
        Me.passNO.Text = "INCORRECT PASSWORD"
        '
        'ROMfinder
        '
        Me.AcceptButton = Me.googleLINK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.RomLinksExit
        Me.ClientSize = New System.Drawing.Size(284, 221)
        Me.Controls.Add(Me.passNO)
        Me.Controls.Add(Me.enterpass)
        Me.Controls.Add(Me.txtpbx)
        Me.Controls.Add(Me.RomLinksExit)
        Me.Controls.Add(Me.doperomsLINK)
        Me.Controls.Add(Me.freeromsLINK)
        Me.Controls.Add(Me.romhustlerLINK)
        Me.Controls.Add(Me.loveromsLINK)
        Me.Controls.Add(Me.emuparadiseLINK)
        Me.Controls.Add(Me.googleLINK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ROMfinder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ROMfinder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents googleLINK As System.Windows.Forms.Button
    Friend WithEvents emuparadiseLINK As System.Windows.Forms.Button
    Friend WithEvents loveromsLINK As System.Windows.Forms.Button
    Friend WithEvents romhustlerLINK As System.Windows.Forms.Button
    Friend WithEvents freeromsLINK As System.Windows.Forms.Button
    Friend WithEvents doperomsLINK As System.Windows.Forms.Button
    Friend WithEvents RomLinksExit As System.Windows.Forms.Button
    Friend WithEvents txtpbx As System.Windows.Forms.TextBox
    Friend WithEvents enterpass As System.Windows.Forms.Button
    Friend WithEvents passNO As System.Windows.Forms.Label
End Class
