Imports System.IO

Public Class LandingTests
    Implements IDisposable

    ReadOnly landing As New Landing

    Sub New()
        landing.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        landing.Dispose()
    End Sub

    ''' <summary>Stands in for the RPFLASH stick the way usbchker's found branch does.</summary>
    Function StandInDrive() As String
        landing.drive = NewFolder()
        landing.BrowseLoad.Enabled = True
        Return landing.drive
    End Function

    <Fact>
    Sub ProgramStartsAndStaysOpen()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RetroPieImportTool.exe")
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                Assert.False(program.WaitForExit(4000), "the program ended by itself")
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub WithoutTheStickLandingShowsNotFound()
        Assert.NotSame(New Form().Icon, landing.Icon)
        Assert.Equal(Color.Red, landing.usbchk.BackColor)
        Assert.True(landing.Label4.Visible)
        Assert.True(landing.usbtoolbtn.Visible)
        Assert.False(landing.BrowseLoad.Enabled)
    End Sub
End Class
