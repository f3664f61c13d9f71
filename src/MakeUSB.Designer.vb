<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MakeUSB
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
        Me.driveList = New System.Windows.Forms.ComboBox()
        Me.lstrfrsh = New System.Windows.Forms.Button()
        Me.verifydrive = New System.Windows.Forms.Button()
        Me.frmtdrv = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'driveList
        '
        Me.driveList.FormattingEnabled = True
        Me.driveList.Location = New System.Drawing.Point(93, 11)
        Me.driveList.Name = "driveList"
        Me.driveList.Size = New System.Drawing.Size(179, 21)
        Me.driveList.TabIndex = 0
        Me.driveList.Text = "Found USBs"
        '
        'lstrfrsh
        '
        Me.lstrfrsh.Location = New System.Drawing.Point(12, 10)
        Me.lstrfrsh.Name = "lstrfrsh"
        Me.lstrfrsh.Size = New System.Drawing.Size(75, 23)
        Me.lstrfrsh.TabIndex = 1
        Me.lstrfrsh.Text = "Refresh List"
        Me.lstrfrsh.UseVisualStyleBackColor = True
        '
        'verifydrive
        '
        Me.verifydrive.Location = New System.Drawing.Point(12, 38)
        Me.verifydrive.Name = "verifydrive"
        Me.verifydrive.Size = New System.Drawing.Size(260, 23)
        Me.verifydrive.TabIndex = 2
        Me.verifydrive.Text = "VERIFY DRIVE"
        Me.verifydrive.UseVisualStyleBackColor = True
        '
        'frmtdrv
        '
        Me.frmtdrv.Location = New System.Drawing.Point(13, 68)
        Me.frmtdrv.Name = "frmtdrv"
        Me.frmtdrv.Size = New System.Drawing.Size(259, 23)
        Me.frmtdrv.TabIndex = 3
        Me.frmtdrv.Text = "FORMAT DRIVE"
        Me.frmtdrv.UseVisualStyleBackColor = True
        '
        'MakeUSB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.frmtdrv)
        Me.Controls.Add(Me.verifydrive)
        Me.Controls.Add(Me.lstrfrsh)
        Me.Controls.Add(Me.driveList)
        Me.Name = "MakeUSB"
        Me.Text = "MakeUSB"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents driveList As System.Windows.Forms.ComboBox
    Friend WithEvents lstrfrsh As System.Windows.Forms.Button
    Friend WithEvents verifydrive As System.Windows.Forms.Button
    Friend WithEvents frmtdrv As System.Windows.Forms.Button
End Class
