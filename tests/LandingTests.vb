Imports System.IO

''' <summary>
''' Each test starts from the Landing shown by WithLanding; StandInDrive sets the same fields the
''' stick check sets on success, so the later steps can run on a temp folder.
''' </summary>
Public Class LandingTests
    Inherits WithLanding

    ''' <summary>Stands in for the RPFLASH stick the way usbchker's found branch does.</summary>
    Function StandInDrive() As String
        ' NewFolder returns a path ending in "/", so the tests can append "retropie/roms/..."
        ' straight onto landing.drive.
        landing.drive = NewFolder()
        landing.BrowseLoad.Enabled = True
        Return landing.drive
    End Function

    Shared Function NewRom() As String
        Dim rom = NewFolder() & "game.zip"
        File.WriteAllText(rom, "rom")
        Return rom
    End Function

    <Fact>
    Sub ProgramStartsAndStaysOpen()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RetroPieImportTool.exe")
        ' UseShellExecute False makes Process.Start run mono itself, and the quotes keep a path
        ' with spaces as one argument.
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                ' WaitForExit returns False when the process is still running after 4000 ms, and
                ' that is the passing case here.
                Assert.False(program.WaitForExit(4000), "the program ended by itself")
            Finally
                ' The program is only killed while it still runs, so no copy outlives the test.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub WithoutTheStickLandingShowsNotFound()
        ' NotSame compares references, so this holds only when Landing sets an icon of its own.
        Assert.NotSame(New Form().Icon, landing.Icon)
        Assert.Equal(Color.Red, landing.usbchk.BackColor)
        Assert.True(landing.Label4.Visible)
        Assert.True(landing.usbtoolbtn.Visible)
        Assert.False(landing.BrowseLoad.Enabled)
        ' The stick is pulled out after a system was chosen: the check turns the steps off again.
        StandInDrive()
        landing.GameSystem.Enabled = True
        landing.GameSystem.SelectedIndex = 0
        ' usbchker is called directly, with drive and the steps enabled beforehand, so the test
        ' checks that a failed check turns off each step again.
        landing.usbchker()
        Assert.False(landing.BrowseLoad.Enabled)
        Assert.False(landing.GameSystem.Enabled)
        Assert.False(landing.runtime.Enabled)
    End Sub

    <Fact>
    Sub BrowsePicksARom()
        StandInDrive()
        Dim rom = NewRom()
        ' Answer clicks Browse and answers the file dialog with Pick, which types the full path
        ' and clicks Open.
        Answer(AddressOf landing.BrowseLoad.PerformClick, Pick(rom))
        Assert.Equal(rom, landing.romLocation.Text)
        ' romname is expected to hold only the file name, while romLocation holds the full path.
        Assert.Equal("game.zip", landing.romname)
        Assert.True(landing.GameSystem.Enabled)
        Assert.True(landing.i_fucked_up.Visible)
    End Sub

    <Fact>
    Sub CancelledBrowseWithNoPickResets()
        StandInDrive()
        ' The dialog is cancelled with no earlier pick, so the label falls back to its starting
        ' text.
        Answer(AddressOf landing.BrowseLoad.PerformClick, Cancel)
        Assert.Equal("No ROM Selected!", landing.romLocation.Text)
        Assert.False(landing.GameSystem.Enabled)
    End Sub

    <Fact>
    Sub EachDesiredSystemSetsItsFolder()
        ' This order must match the first ten items of GameSystem, since index i is expected to
        ' give folders(i).
        Dim folders = {"snes", "nes", "n64", "nds", "psp", "psx", "ps2", "gba", "gbc", "gb"}
        For i = 0 To folders.Length - 1
            landing.GameSystem.SelectedIndex = i
            Assert.Equal(folders(i), landing.romsystem)
        Next
        Assert.True(landing.runtime.Enabled)
    End Sub

    <Fact>
    Sub OtherSystemIsTypedAndAdded()
        landing.GameSystem.SelectedIndex = 0
        ' Selecting OTHER is expected to open exactly one box, and Answer fails if a second one
        ' appears.
        Dim said = Answer(Sub() landing.GameSystem.SelectedIndex = landing.GameSystem.Items.IndexOf("OTHER"), OK)
        Assert.Equal("Please use exact folder name for the system.", said.Single())
        Assert.True(landing.gamesysother.Visible)
        Assert.False(landing.addgamesys.Visible)
        ' The first click on the box clears its starting text and shows addgamesys, and the system
        ' stays unset, so runtime stays off.
        ClickOn(landing.gamesysother)
        Assert.Equal("", landing.gamesysother.Text)
        Assert.True(landing.addgamesys.Visible)
        Assert.False(landing.runtime.Enabled)
        landing.gamesysother.Text = "segacd"
        ' A second click after typing keeps the typed name instead of clearing it again.
        ClickOn(landing.gamesysother)
        Assert.Equal("segacd", landing.gamesysother.Text)
        landing.addgamesys.PerformClick()
        Assert.Equal("segacd", landing.romsystem)
        Assert.True(landing.runtime.Enabled)
    End Sub

    <Fact>
    Sub ProccessMovesTheRomOntoTheDriveOrSaysItFailed()
        ' drive ends in "/", so the expected target is drive & "retropie/roms/snes/game.zip".
        Dim drive = StandInDrive()
        Dim rom = NewRom()
        landing.romLocation.Text = rom
        landing.romname = "game.zip"
        landing.GameSystem.SelectedIndex = 0
        Dim said = Answer(AddressOf landing.runtime.PerformClick, OK)
        Assert.Equal("ROM Migrated", said.Single())
        Assert.Equal("rom", File.ReadAllText(drive & "retropie/roms/snes/game.zip"))
        ' A move, not a copy: the source file must be gone after it.
        Assert.False(File.Exists(rom))
        Assert.False(landing.bar.Visible)
        ' The same name is already on the stick: both files stay as they were.
        File.WriteAllText(rom, "new")
        said = Answer(AddressOf landing.runtime.PerformClick, OK)
        Assert.StartsWith("Failed", said.Single())
        Assert.Equal("new", File.ReadAllText(rom))
        Assert.Equal("rom", File.ReadAllText(drive & "retropie/roms/snes/game.zip"))
        Assert.False(landing.bar.Visible)
    End Sub

    <Fact>
    Sub ResetGoesBackToTheStart()
        StandInDrive()
        landing.romLocation.Text = "game.zip"
        landing.GameSystem.Enabled = True
        landing.GameSystem.SelectedIndex = 0
        landing.gamesysother.Show()
        landing.addgamesys.Show()
        landing.i_fucked_up.Show()
        landing.i_fucked_up.PerformClick()
        Assert.Equal("No ROM Selected!", landing.romLocation.Text)
        Assert.Equal("Select Game System", landing.GameSystem.Text)
        Assert.False(landing.GameSystem.Enabled)
        Assert.False(landing.runtime.Enabled)
        Assert.False(landing.i_fucked_up.Visible)
        Assert.False(landing.gamesysother.Visible)
        Assert.False(landing.addgamesys.Visible)
        ' The check ran again and found no stick, so the stand-in drive is gone.
        Assert.Null(landing.drive)
        Assert.False(landing.BrowseLoad.Enabled)
    End Sub
End Class
