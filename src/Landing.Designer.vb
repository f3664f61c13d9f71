<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Landing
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Landing))
        Me.romLocation = New System.Windows.Forms.TextBox()
        Me.BrowseLoad = New System.Windows.Forms.Button()
        Me.LandingKill = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ROMfind = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GameSystem = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.usbchk = New System.Windows.Forms.Button()
        Me.runtime = New System.Windows.Forms.Button()
        Me.gamesysother = New System.Windows.Forms.TextBox()
        Me.addgamesys = New System.Windows.Forms.Button()
        Me.i_fucked_up = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bar = New System.Windows.Forms.ProgressBar()
        Me.usbtoolbtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'romLocation
        '
        Me.romLocation.Enabled = False
        Me.romLocation.Location = New System.Drawing.Point(12, 40)
        Me.romLocation.Name = "romLocation"
        Me.romLocation.Size = New System.Drawing.Size(298, 20)
        Me.romLocation.TabIndex = 3
        Me.romLocation.Text = "No ROM Selected!"
        '
        'BrowseLoad
        '
        Me.BrowseLoad.Location = New System.Drawing.Point(309, 38)
        Me.BrowseLoad.Name = "BrowseLoad"
        Me.BrowseLoad.Size = New System.Drawing.Size(75, 23)
        Me.BrowseLoad.TabIndex = 1
        Me.BrowseLoad.Text = "<- Browse..."
        Me.BrowseLoad.UseVisualStyleBackColor = True
        '
        'LandingKill
        '
        Me.LandingKill.Location = New System.Drawing.Point(12, 151)
        Me.LandingKill.Name = "LandingKill"
        Me.LandingKill.Size = New System.Drawing.Size(75, 23)
        Me.LandingKill.TabIndex = 7
        Me.LandingKill.Text = "Cancel/Exit"
        Me.LandingKill.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "First find a ROM you would like to import."
        '
        'ROMfind
        '
        Me.ROMfind.Location = New System.Drawing.Point(309, 4)
        Me.ROMfind.Name = "ROMfind"
        Me.ROMfind.Size = New System.Drawing.Size(75, 23)
        Me.ROMfind.TabIndex = 0
        Me.ROMfind.Text = "ROM Links"
        Me.ROMfind.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(384, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ROM"
        '
        'GameSystem
        '
        Me.GameSystem.FormattingEnabled = True
        Me.GameSystem.Items.AddRange(New Object() {"Super NES", "NES", "Nintendo 64", "Nintendo DS", "Sony PSP", "Sony PlayStation 1", "Sony PlayStation 2", "GameBoy Advanced", "GameBoy Color", "GameBoy", "OTHER"})
        Me.GameSystem.Location = New System.Drawing.Point(12, 66)
        Me.GameSystem.Name = "GameSystem"
        Me.GameSystem.Size = New System.Drawing.Size(121, 21)
        Me.GameSystem.TabIndex = 4
        Me.GameSystem.Text = "Select Game System"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(139, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Desired System"
        '
        'usbchk
        '
        Me.usbchk.Enabled = False
        Me.usbchk.Location = New System.Drawing.Point(226, 112)
        Me.usbchk.Name = "usbchk"
        Me.usbchk.Size = New System.Drawing.Size(181, 52)
        Me.usbchk.TabIndex = 6
        Me.usbchk.Text = "USB FOUND"
        Me.usbchk.UseVisualStyleBackColor = True
        '
        'runtime
        '
        Me.runtime.Enabled = False
        Me.runtime.Location = New System.Drawing.Point(12, 93)
        Me.runtime.Name = "runtime"
        Me.runtime.Size = New System.Drawing.Size(121, 23)
        Me.runtime.TabIndex = 5
        Me.runtime.Text = "Proccess"
        Me.runtime.UseVisualStyleBackColor = True
        '
        'gamesysother
        '
        Me.gamesysother.Location = New System.Drawing.Point(226, 67)
        Me.gamesysother.Name = "gamesysother"
        Me.gamesysother.Size = New System.Drawing.Size(100, 20)
        Me.gamesysother.TabIndex = 9
        Me.gamesysother.Text = "Other GameSystem"
        '
        'addgamesys
        '
        Me.addgamesys.Location = New System.Drawing.Point(332, 65)
        Me.addgamesys.Name = "addgamesys"
        Me.addgamesys.Size = New System.Drawing.Size(75, 23)
        Me.addgamesys.TabIndex = 10
        Me.addgamesys.Text = "Add System"
        Me.addgamesys.UseVisualStyleBackColor = True
        '
        'i_fucked_up
        '
        Me.i_fucked_up.Location = New System.Drawing.Point(139, 93)
        Me.i_fucked_up.Name = "i_fucked_up"
        Me.i_fucked_up.Size = New System.Drawing.Size(75, 23)
        Me.i_fucked_up.TabIndex = 11
        Me.i_fucked_up.Text = "Reset"
        Me.i_fucked_up.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "USB not found! If inserted press button."
        '
        'bar
        '
        Me.bar.Location = New System.Drawing.Point(13, 123)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(201, 23)
        Me.bar.TabIndex = 15
        '
        'usbtoolbtn
        '
        Me.usbtoolbtn.Location = New System.Drawing.Point(139, 151)
        Me.usbtoolbtn.Name = "usbtoolbtn"
        Me.usbtoolbtn.Size = New System.Drawing.Size(75, 23)
        Me.usbtoolbtn.TabIndex = 16
        Me.usbtoolbtn.Text = "Make USB"
        Me.usbtoolbtn.UseVisualStyleBackColor = True
        '
        'Landing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 189)
        Me.Controls.Add(Me.usbtoolbtn)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.i_fucked_up)
        Me.Controls.Add(Me.addgamesys)
        Me.Controls.Add(Me.gamesysother)
        Me.Controls.Add(Me.runtime)
        Me.Controls.Add(Me.usbchk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GameSystem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ROMfind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LandingKill)
        Me.Controls.Add(Me.BrowseLoad)
        Me.Controls.Add(Me.romLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Landing"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RetroPie Import Tool by Torteno"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents romLocation As System.Windows.Forms.TextBox
    Friend WithEvents BrowseLoad As System.Windows.Forms.Button
    Friend WithEvents LandingKill As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ROMfind As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GameSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents usbchk As System.Windows.Forms.Button
    Friend WithEvents runtime As System.Windows.Forms.Button
    Friend WithEvents gamesysother As System.Windows.Forms.TextBox
    Friend WithEvents addgamesys As System.Windows.Forms.Button
    Friend WithEvents i_fucked_up As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bar As System.Windows.Forms.ProgressBar
    Friend WithEvents usbtoolbtn As System.Windows.Forms.Button

End Class
