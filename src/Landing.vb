' Landing moves a chosen ROM file onto a removable drive labelled RPFLASH, into
' retropie/roms/<system>/. usbchker finds that drive by its label and stores its root in drive. It
' runs on load, on reset, on the check button and whenever Windows reports a volume arriving or
' leaving, and it decides whether Browse is usable. Browsing fills romLocation and romname and
' enables the system list, which sets romsystem and enables runtime; runtime_Click then joins
' drive, romsystem and romname into the target path. SoftReset returns the controls to their
' starting state.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports System.IO

Public Class Landing
    ''' <summary>
    ''' Folder name under retropie/roms, set from the system list or typed through addgamesys, and
    ''' read only by runtime_Click.
    ''' </summary>
    Public romsystem As String
    ''' <summary>
    ''' Root of the RPFLASH drive such as "E:\", or Nothing when it is absent; runtime_Click appends
    ''' "retropie/..." directly, relying on the trailing backslash.
    ''' </summary>
    Public drive As String
    ''' <summary>
    ''' File name with extension only, e.g. "game.zip" from a path ending in \game.zip, and reused
    ''' as the destination name.
    ''' </summary>
    Public romname As String

    Private Sub ROMfind_Click(sender As Object, e As EventArgs) Handles ROMfind.Click


        Dim firstResult = MessageBox.Show("The following section violates GITHUB & RETROPIE UK rules.  Viewing this information is not supported by the community or any of it's members and is discouraged. Every link is password protected. To receive password please refer to GITHUB and contact 'TORTENO'. Are you sure that you want to view this page?", "Warning...", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        ' ROMfinder opens modally only on Yes; answering No returns without changing anything.
        If firstResult = DialogResult.Yes Then
            ROMfinder.ShowDialog()
        End If

    End Sub

    Private Sub Landing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BrowseLoad.Enabled = False
        usbchk.BackColor = Color.Red
        usbchk.Enabled = True
        GameSystem.Enabled = False
        ' usbchker must come after the disabling lines: it re-enables Browse when the drive is
        ' present, and running it first would have that overwritten.
        usbchker()
        gamesysother.Hide()
        addgamesys.Hide()
        i_fucked_up.Hide()
        bar.Hide()
    End Sub

    Private Sub BrowseLoad_Click(sender As Object, e As EventArgs) Handles BrowseLoad.Click
        ' Browse stays off after this; only usbchker turns it back on, so choosing another file
        ' needs a reset, a recheck or a volume change.
        BrowseLoad.Enabled = False
        Dim MyFD1 As New OpenFileDialog
        With MyFD1
            .Title = "Find the Rom"
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "/Downloads"
            .Filter = "ISO files (*.iso*)|*.iso*|ZIP files (*.zip*)|*.zip*|SNES files (*.zip;*.sfc;*.smc;*.fig;*.swc*)|*.zip;*.sfc;*.smc;*.fig;*.swc*|NES files (*.zip;*.nes;*.sfc;*.fig;*.swc;*.mgd;*.smc*)|*.zip;*.nes;*.sfc;*.fig;*.swc;*.mgd;*.smc*|NDS files (*.nds;*.bin*)|*.nds;*.bin*|N64 files (*.z64;*.n64;*.v64;*.zip*)|*.z64;*.n64;*.v64;*.zip*|PSP files (*.bin;*.cue;*.cbn;*.img;*.iso;*.m3u;*.mdf;*.pbp;*.toc;*.z;*.znx*)|*.bin;*.cue;*.cbn;*.img;*.iso;*.m3u;*.mdf;*.pbp;*.toc;*.z;*.znx*"
            ' FilterIndex is 1-based, so 2 preselects the ZIP filter.
            .FilterIndex = 2
            .RestoreDirectory = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                romLocation.Text = .FileName
                romname = My.Computer.FileSystem.GetFileInfo(.FileName).Name
            End If
            ' Runs even on Cancel; if the placeholder text is still shown, SoftReset below turns
            ' the list off again.
            GameSystem.Enabled = True
        End With
        ' A cancelled dialog leaves the text unchanged, which is how cancel is detected; a cancel
        ' after an earlier pick keeps that earlier file.
        If romLocation.Text = "No ROM Selected!" Then
            Call SoftReset()
        End If
        ' Reached after SoftReset too, so the reset button is visible after either outcome.
        i_fucked_up.Show()
    End Sub

    Private Sub LandingKill_Click(sender As Object, e As EventArgs) Handles LandingKill.Click

        ' Environment.Exit ends the whole process at once, closing any other open form such as
        ' MakeUSB as well.
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Runs on load, on the button, on reset and on every volume arrival or removal. Browse is
    ''' enabled only while the RPFLASH drive is found; without it Desired System and Proccess are
    ''' turned off too.
    ''' </summary>
    Public Sub usbchker()
        Dim VolumeToFind As String = "RPFLASH"

        drive = GetDriveLetter(VolumeToFind)

        ' usbchk is disabled while the drive is present, so a recheck then comes only from a reset
        ' or a volume change.
        If Not IsNothing(drive) Then
            Me.usbchk.Enabled = False
            Me.usbchk.BackColor = Color.Green
            Me.BrowseLoad.Enabled = True
            Me.Label4.Hide()
            Me.usbtoolbtn.Hide()
        ElseIf IsNothing(drive) Then
            Me.usbchk.BackColor = Color.Red
            Me.BrowseLoad.Enabled = False
            Me.GameSystem.Enabled = False
            Me.runtime.Enabled = False
            Me.Label4.Show()
            Me.usbtoolbtn.Show()
        End If
    End Sub

    Private Sub usbchk_Click(sender As Object, e As EventArgs) Handles usbchk.Click
        usbchker()
    End Sub

    ''' <summary>
    ''' PlayStation 1 uses the "psx" folder and PlayStation 2 the "ps2" folder. OTHER turns
    ''' Proccess off until Add System sets romsystem to the typed name.
    ''' </summary>
    Private Sub GameSystem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GameSystem.SelectedIndexChanged
        ' Enabled first so that every listed system leaves runtime usable; only OTHER turns it
        ' back off. Text matching no case leaves romsystem at its previous value.
        runtime.Enabled = True
        Select Case GameSystem.Text
            Case "Super NES"
                Me.romsystem = "snes"
            Case "NES"
                Me.romsystem = "nes"
            Case "Nintendo 64"
                Me.romsystem = "n64"
            Case "Nintendo DS"
                Me.romsystem = "nds"
            Case "Sony PSP"
                Me.romsystem = "psp"
            Case "Sony PlayStation 1"
                Me.romsystem = "psx"
            Case "Sony PlayStation 2"
                Me.romsystem = "ps2"
            Case "GameBoy Advanced"
                Me.romsystem = "gba"
            Case "GameBoy Color"
                Me.romsystem = "gbc"
            Case "GameBoy"
                Me.romsystem = "gb"
            Case "OTHER"
                gamesysother.Show()
                runtime.Enabled = False
                MsgBox("Please use exact folder name for the system.")
        End Select

    End Sub

    Private Sub runtime_Click(sender As Object, e As EventArgs) Handles runtime.Click

        bar.Show()
        ' The move blocks the UI thread, so 50 and 100 mark stages rather than measured progress.
        bar.Value = 50
        ' With drive "E:\" and system "snes" this moves the file to
        ' "E:\retropie/roms/snes/game.zip". The file is moved, not copied, so the source is gone
        ' afterwards. If a file of that name is already there, or the move fails, nothing is moved.
        Try
            My.Computer.FileSystem.MoveFile(Me.romLocation.Text, drive & "retropie/roms/" & romsystem & "/" & romname)
            bar.Value = 100
            MsgBox("ROM Migrated")
        Catch ex As Exception
            MsgBox("Failed: " & ex.Message)
        End Try
        ' Hidden after both success and failure.
        bar.Hide()

    End Sub

    Private Sub gamesysother_Click(sender As Object, e As EventArgs) Handles gamesysother.Click
        ' The placeholder is cleared only on the first click; later clicks keep what the user
        ' typed.
        If gamesysother.Text = "Other GameSystem" Then
            gamesysother.Text = ""
            addgamesys.Show()
        End If
    End Sub

    Private Sub addgamesys_Click(sender As Object, e As EventArgs) Handles addgamesys.Click
        ' Taken verbatim as the folder name; an empty box gives a target such as
        ' "E:\retropie/roms//game.zip".
        Me.romsystem = gamesysother.Text
        runtime.Enabled = True
    End Sub

    Private Sub i_fucked_up_Click(sender As Object, e As EventArgs) Handles i_fucked_up.Click
        Call SoftReset()
    End Sub
    ''' <summary>
    ''' Like Landing_Load but also restores the ROM path and system text and turns runtime off;
    ''' romsystem and romname keep their old values until replaced.
    ''' </summary>
    Sub SoftReset()
        BrowseLoad.Enabled = False
        usbchk.BackColor = Color.Red
        usbchk.Enabled = True
        GameSystem.Enabled = False
        usbchker()
        gamesysother.Hide()
        addgamesys.Hide()
        i_fucked_up.Hide()
        romLocation.Text = "No ROM Selected!"
        GameSystem.Text = "Select Game System"
        runtime.Enabled = False
        bar.Hide()
    End Sub


    ''' <summary>
    ''' Win32 WM_DEVICECHANGE message with the arrival, removal and volume device-type codes used
    ''' below.
    ''' </summary>
    Const WM_DEVICECHANGE As Integer = &H219
    Const DBT_DEVICEARRIVAL As Integer = &H8000
    Const DBT_DEVICEREMOVECOMPLETE = &H8004
    Const DBT_DEVTYP_VOLUME As Integer = &H2

    ''' <summary>
    ''' Sequential layout mirrors the native volume broadcast header so PtrToStructure reads size at
    ''' offset 0, device type at 4, unit mask at 12 and flags at 16.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure DEV_BROADCAST_VOLUME
        Dim Dbcv_Size As Integer
        Dim Dbcv_Devicetype As Integer
        Dim Dbcv_Reserved As Integer
        Dim Dbcv_Unitmask As Integer
        Dim Dbcv_Flags As Short
    End Structure

    Protected Overrides Sub WndProc(ByRef M As Message)

        If M.Msg = WM_DEVICECHANGE Then

            Select Case M.WParam

                Case DBT_DEVICEARRIVAL 'New Device

                    ' Offset 4 is the device type field of the common broadcast header, checked
                    ' before the whole structure is marshalled.
                    Dim deviceType As Integer = Marshal.ReadInt32(M.LParam, 4)

                    If deviceType = DBT_DEVTYP_VOLUME Then

                        Dim vol As DEV_BROADCAST_VOLUME = CType(Marshal.PtrToStructure(M.LParam, GetType(DEV_BROADCAST_VOLUME)), DEV_BROADCAST_VOLUME)

                        ' Flags of 0 skip media changes in an existing drive (DBTF_MEDIA) and
                        ' network volumes (DBTF_NET).
                        If vol.Dbcv_Flags = 0 Then
                            For i As Integer = 0 To 20
                                ' Bit n of the unit mask stands for drive letter A plus n, so a
                                ' mask of 16 (2^4) is drive E. Only a mask with exactly one bit
                                ' set matches, and only letters A to U are tried.
                                If Math.Pow(2, i) = vol.Dbcv_Unitmask Then
                                    ' The drive is found again by its label, not by this letter.
                                    usbchker()
                                    Exit For
                                End If
                            Next
                        End If

                    End If

                Case DBT_DEVICEREMOVECOMPLETE 'Device Removed

                    ' Filtered the same way as arrival; usbchker then rechecks, and if RPFLASH was
                    ' the volume removed it turns the controls off.
                    Dim deviceType As Integer = Marshal.ReadInt32(M.LParam, 4)

                    If deviceType = DBT_DEVTYP_VOLUME Then

                        Dim vol As DEV_BROADCAST_VOLUME = CType(Marshal.PtrToStructure(M.LParam, GetType(DEV_BROADCAST_VOLUME)), DEV_BROADCAST_VOLUME)

                        If vol.Dbcv_Flags = 0 Then
                            For i As Integer = 0 To 20
                                If Math.Pow(2, i) = vol.Dbcv_Unitmask Then
                                    usbchker()
                                    Exit For
                                End If
                            Next
                        End If

                    End If

            End Select

        End If

        ' Every message, device changes included, still reaches the base handler.
        MyBase.WndProc(M)

    End Sub

    Private Sub usbtoolbtn_Click(sender As Object, e As EventArgs) Handles usbtoolbtn.Click
        ' MakeUSB opens modeless, unlike ROMfinder, so Landing stays usable meanwhile.
        MakeUSB.Show()
    End Sub

    Private Function GetDriveLetter(Volume As String) As String
        ' Only removable drives count and the first label match wins; labels are compared
        ' upper-cased, so "rpflash" also matches.
        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Skips drives whose properties throw, such as a card reader with no media, where
            ' reading VolumeLabel fails.
            Try
                If My.Computer.FileSystem.Drives(i).DriveType = IO.DriveType.Removable AndAlso My.Computer.FileSystem.Drives(i).VolumeLabel.ToUpper = Volume.ToUpper Then
                    ' RootDirectory.Name is the root with its backslash, e.g. "E:\".
                    Return My.Computer.FileSystem.Drives(i).RootDirectory.Name
                End If
            Catch ex As Exception
            End Try
        Next
        Return Nothing
    End Function
End Class
