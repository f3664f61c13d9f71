' Lists removable drives in driveList and walks the user through picking one, viewing its
' contents, then formatting it. Both buttons start disabled, so the order is select, then verify,
' then format. Selecting a drive enables verifydrive, and closing its file dialog enables frmtdrv.
' frmtdrv runs the Format command on the chosen root and reports the outcome by its exit code.
Imports System.IO

Public Class MakeUSB

    Private Sub MakeUSB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.frmtdrv.Enabled = False
        Me.verifydrive.Enabled = False
        driveList.Items.Clear()
        ' Removable  = Flash drives, etc., '
        removableCHECK()
    End Sub
    Sub removableCHECK()
        ' Each drive is read inside its own Try, so a drive that throws is skipped and the loop
        ' goes on. A matching drive is added by its root name, such as "E:\".
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            Try
                If My.Computer.FileSystem.Drives(i).DriveType = IO.DriveType.Removable Then
                    driveList.Items.Add(My.Computer.FileSystem.Drives(i).Name)
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub lstrfrsh_Click(sender As Object, e As EventArgs) Handles lstrfrsh.Click
        driveList.Text = "Refreshed!"
        driveList.Items.Clear()
        removableCHECK()
    End Sub

    Private Sub driveList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles driveList.SelectedIndexChanged
        If driveList.Text <> "Refreshed" Or driveList.Text = "Found USBs" Then
            Me.verifydrive.Enabled = True
        End If
    End Sub

    Private Sub verifydrive_Click(sender As Object, e As EventArgs) Handles verifydrive.Click
        MsgBox("PLEASE MAKE SURE YOU WANT TO CLEAR THIS USB DRIVE! Please use this next screen to check if this is the correct drive.")
        Dim browseF As New OpenFileDialog
        browseF.Title = "MAKE SURE THIS IS THE DRIVE!"
        browseF.InitialDirectory = Me.driveList.Text
        browseF.ShowDialog()
        ' Format is enabled whatever the dialog returned, once it closes.
        frmtdrv.Enabled = True
    End Sub

    Private Sub frmtdrv_Click(sender As Object, e As EventArgs) Handles frmtdrv.Click
        Dim dSEL As String = Me.driveList.Text
        Dim dialr As DialogResult
        dialr = MessageBox.Show("Are you sure you want to format drive " & dSEL & " ? All data will be lost.", "Warning...", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If dialr = DialogResult.Yes Then
            ' Truncate keeps only the first character, so "E:\" shows as "E".
            MessageBox.Show("FORAMTTING DRIVE  " & Truncate(dSEL, 1) & "  .")
            Try
                ' The combo text can be typed freely, so only an exact match with a listed root
                ' reaches Format.
                If driveList.Items.Contains(dSEL) Then
                    ' Waits for Format to end, and reports success only when it exits with 0.
                    Using formatRun = Process.Start(New ProcessStartInfo("Format", dSEL) With {.UseShellExecute = False})
                        formatRun.WaitForExit()
                        If formatRun.ExitCode = 0 Then
                            MsgBox("drive formatted")
                        Else
                            MsgBox("Failed")
                        End If
                    End Using
                Else
                    MsgBox("Failed")
                End If
            Catch ex As Exception
                MsgBox("Failed")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns value unchanged when length exceeds its size; a negative length makes Substring
    ''' throw.
    ''' </summary>
    Function Truncate(ByVal value As String, ByVal length As Integer) As String
        If (length > value.Length) Then
            Return value
        End If
        Return value.Substring(0, length)
    End Function

End Class
