''' <summary>
''' A password gate in front of links to ROM sites: when the form loads, the site links and the
''' rejection notice are hidden, and the password box and its button are shown. Clicking the box
''' clears its placeholder and masks what is typed. The button checks the text and either shows the
''' links and hides the entry controls, or clears the box and shows the rejection notice. Each link
''' opens its site with Process.Start.
''' </summary>
Public Class ROMfinder

    Private Sub googleLINK_Click(sender As Object, e As EventArgs) Handles googleLINK.Click
        System.Diagnostics.Process.Start("https://www.google.com/search?q=roms&ie=utf-8&oe=utf-8")
    End Sub

    Private Sub emuparadiseLINK_Click(sender As Object, e As EventArgs) Handles emuparadiseLINK.Click
        System.Diagnostics.Process.Start("https://www.emuparadise.me/roms-isos-games.php")
    End Sub

    Private Sub loveromsLINK_Click(sender As Object, e As EventArgs) Handles loveromsLINK.Click
        System.Diagnostics.Process.Start("https://www.loveroms.com/roms/listall.php")
    End Sub

    Private Sub romhustlerLINK_Click(sender As Object, e As EventArgs) Handles romhustlerLINK.Click
        System.Diagnostics.Process.Start("https://romhustler.net")
    End Sub

    Private Sub freeromsLINK_Click(sender As Object, e As EventArgs) Handles freeromsLINK.Click
        System.Diagnostics.Process.Start("https://www.freeroms.com")
    End Sub

    Private Sub doperomsLINK_Click(sender As Object, e As EventArgs) Handles doperomsLINK.Click
        System.Diagnostics.Process.Start("HttpS://doperoms.com/roms/")
    End Sub

    Private Sub RomLinksExit_Click(sender As Object, e As EventArgs) Handles RomLinksExit.Click
        Me.Close()
    End Sub

    Private Sub ROMfinder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        emuparadiseLINK.Hide()
        loveromsLINK.Hide()
        doperomsLINK.Hide()
        romhustlerLINK.Hide()
        freeromsLINK.Hide()
        passNO.Hide()
        enterpass.Show()
        txtpbx.Show()
    End Sub

    Private Sub txtpbx_Click(sender As Object, e As EventArgs) Handles txtpbx.Click
        ' Only the exact placeholder is cleared, so clicking again after typing keeps the typed
        ' text.
        If txtpbx.Text = "ENTER PASSWORD" Then
            txtpbx.Text = ""
            txtpbx.PasswordChar = "*"c
        End If
    End Sub

    Private Sub enterpass_Click(sender As Object, e As EventArgs) Handles enterpass.Click
        ' A correct entry hides the password box and button, so this check cannot run again while
        ' the form stays open.
        If txtpbx.Text = "21st" Then
            emuparadiseLINK.Show()
            loveromsLINK.Show()
            doperomsLINK.Show()
            romhustlerLINK.Show()
            freeromsLINK.Show()
            passNO.Hide()
            txtpbx.Hide()
            enterpass.Hide()
        Else
            ' The mask stays set after a wrong entry, and the placeholder does not come back.
            txtpbx.Text = ""
            passNO.Show()
        End If
    End Sub
End Class
