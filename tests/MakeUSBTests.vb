Imports System.IO

''' <summary>
''' Each test opens MakeUSB from Landing, so the form's load code has already run when the test
''' begins.
''' </summary>
Public Class MakeUSBTests
    Inherits WithLanding

    ReadOnly usb As MakeUSB

    Sub New()
        landing.usbtoolbtn.PerformClick()
        ' The form shown by the click is read back through its default instance.
        usb = My.MyProject.Forms.MakeUSB
        Assert.True(usb.Visible)
    End Sub

    Overrides Sub Dispose()
        ' MakeUSB is closed before the base class disposes Landing.
        usb.Close()
        MyBase.Dispose()
    End Sub

    ''' <summary>Stands in for a USB stick: a temp folder holding a file and a folder, in the list.</summary>
    Function StandInStick(Optional listed As Boolean = True) As String
        Dim stick = NewFolder()
        File.WriteAllText(stick & "game.zip", "rom")
        Directory.CreateDirectory(stick & "retropie")
        ' A listed stick is added and selected, while an unlisted one is only typed into the box
        ' and is not among its items.
        If listed Then
            usb.driveList.Items.Add(stick)
            usb.driveList.SelectedIndex = usb.driveList.Items.IndexOf(stick)
        Else
            usb.driveList.Text = stick
        End If
        Return stick
    End Function

    <Fact>
    Sub LoadAndRefreshListOnlyRemovableDrives()
        ' The count comes from the machine's own drives, so the test holds with or without a real
        ' stick plugged in.
        Dim removable = DriveInfo.GetDrives().Count(Function(d) d.DriveType = DriveType.Removable)
        Assert.False(usb.verifydrive.Enabled)
        Assert.False(usb.frmtdrv.Enabled)
        Assert.Equal(removable, usb.driveList.Items.Count)
        ' A temp folder added by hand must be dropped by the refresh.
        usb.driveList.Items.Add(NewFolder())
        usb.lstrfrsh.PerformClick()
        Assert.Equal(removable, usb.driveList.Items.Count)
    End Sub

    <Fact>
    Sub ChosenDriveIsVerifiedBeforeFormat()
        Dim stick = StandInStick()
        Assert.True(usb.verifydrive.Enabled)
        ' The second box must show the folder's name as the text of one of its controls; it is
        ' then cancelled.
        Dim said = Answer(AddressOf usb.verifydrive.PerformClick, OK,
                          Sub(f)
                              Assert.Contains(f.Controls.Cast(Of Control)(), Function(c) c.Text = New DirectoryInfo(stick).Name)
                              Cancel.Invoke(f)
                          End Sub)
        Assert.StartsWith("PLEASE MAKE SURE", said(0))
        Assert.Equal("MAKE SURE THIS IS THE DRIVE!", said(1))
        Assert.True(usb.frmtdrv.Enabled)
    End Sub

    <Fact>
    Sub FormatYesEmptiesAListedDriveOrSaysItFailed()
        Dim stick = StandInStick()
        usb.frmtdrv.Enabled = True
        ' Three boxes are expected, and only the last one reports the result.
        Dim said = Answer(AddressOf usb.frmtdrv.PerformClick, Yes, OK, OK)
        Assert.Equal("drive formatted", said.Last())
        Assert.Empty(Directory.EnumerateFileSystemEntries(stick))
        ' The listed stick was pulled out, so Format fails.
        Directory.Delete(stick)
        said = Answer(AddressOf usb.frmtdrv.PerformClick, Yes, OK, OK)
        Assert.Equal("Failed", said.Last())
    End Sub

    <Fact>
    Sub FormatLeavesTheDriveOnNoOrAnUnlistedName()
        Dim stick = StandInStick(listed:=False)
        usb.frmtdrv.Enabled = True
        ' Answering No must end the handler after the first box.
        Answer(AddressOf usb.frmtdrv.PerformClick, No)
        Dim said = Answer(AddressOf usb.frmtdrv.PerformClick, Yes, OK, OK)
        Assert.Equal("Failed", said.Last())
        ' The file is still there, so nothing was emptied for a name that is not in the list.
        Assert.True(File.Exists(stick & "game.zip"))
    End Sub
End Class
