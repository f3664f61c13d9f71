''' <summary>
''' Tests the ROMfinder dialog that Landing's ROMfind button opens after a warning box.
''' OpenROMfinder answers that warning with Yes, runs the test's steps inside the open dialog, then
''' closes it with its exit button. Dispose clears the default instance, so the next test gets a
''' fresh dialog whose fields have not been changed by an earlier test.
''' </summary>
Public Class ROMfinderTests
    Inherits WithLanding

    Overrides Sub Dispose()
        ' The next test gets a new default instance, as a new run of the program would.
        My.MyProject.Forms.ROMfinder = Nothing
        MyBase.Dispose()
    End Sub

    ''' <summary>Answers the warning with Yes and the ROMfinder dialog with the given steps, then EXIT.</summary>
    Sub OpenROMfinder(steps As Action(Of ROMfinder))
        Answer(AddressOf landing.ROMfind.PerformClick, Yes,
               Sub(f)
                   Dim finder = Assert.IsType(Of ROMfinder)(f)
                   steps(finder)
                   finder.RomLinksExit.PerformClick()
               End Sub)
        ' After the exit button is clicked, the default instance must be hidden.
        Assert.False(My.MyProject.Forms.ROMfinder.Visible)
    End Sub

    <Fact>
    Sub WarningOpensROMfinderOnlyOnYes()
        Dim said = Answer(AddressOf landing.ROMfind.PerformClick, No)
        Assert.StartsWith("The following section violates", said.Single())
        OpenROMfinder(Sub(finder) Assert.True(finder.googleLINK.Visible))
    End Sub

    <Fact>
    Sub WrongPasswordIsRefused()
        OpenROMfinder(
            Sub(finder)
                ' Clicking the password box is expected to clear its text and mask what is typed.
                ClickOn(finder.txtpbx)
                Assert.Equal("", finder.txtpbx.Text)
                Assert.Equal("*"c, finder.txtpbx.PasswordChar)
                ' A refused password leaves the box empty, shows passNO and keeps the site links
                ' hidden.
                finder.txtpbx.Text = "20th"
                finder.enterpass.PerformClick()
                Assert.True(finder.passNO.Visible)
                Assert.Equal("", finder.txtpbx.Text)
                Assert.False(finder.emuparadiseLINK.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub RightPasswordShowsTheSites()
        OpenROMfinder(
            Sub(finder)
                ClickOn(finder.txtpbx)
                finder.txtpbx.Text = "21st"
                finder.enterpass.PerformClick()
                For Each site In {finder.emuparadiseLINK, finder.loveromsLINK, finder.doperomsLINK, finder.romhustlerLINK, finder.freeromsLINK}
                    Assert.True(site.Visible, site.Name)
                Next
                ' Once the right password is entered, the password box, the enter button and the
                ' refusal label are all hidden.
                Assert.False(finder.txtpbx.Visible)
                Assert.False(finder.enterpass.Visible)
                Assert.False(finder.passNO.Visible)
            End Sub)
    End Sub
End Class
