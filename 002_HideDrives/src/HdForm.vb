' Hides or shows drive letters by setting bits of the current user's NoDrives policy value in the
' registry, using the drive chosen in DSList. Both click handlers follow one path: build a bit
' mask from the list index, read NoDrives, report on PrLabel if nothing would change, otherwise
' write the new value and, when ApImd is checked, end the Explorer processes. The mouse handlers
' put hints in HSLabel and restore the status text when the pointer moves back over the form.
Option Explicit On

Public Class HdForm

    ''' <summary>
    ''' Moving over the form itself copies the last status message back into HSLabel, replacing any
    ''' button hint.
    ''' </summary>
    Private Sub HdForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        HSLabel.Text = PrLabel.Text
    End Sub

    Private Sub HdButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HdButton.MouseMove
        HSLabel.Text = "HELP: Hide The Specified Drive.  "
    End Sub

    Private Sub ShButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ShButton.MouseMove
        HSLabel.Text = "HELP: Show The Specified Drive.  "
    End Sub

    Private Sub ApImd_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApImd.MouseHover
        HSLabel.Text = "NOTE: Explorer Will Restart.        "
    End Sub

    Private Sub HideButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HdButton.Click

        Dim mask, noDrives As Long
        Dim sel As Integer
        Dim selectdrive As String = CStr(DSList.SelectedItem)

        sel = DSList.SelectedIndex
        If sel <> -1 Then
            ' The list index is the bit number: A: is bit 0, Z: is bit 25, and "All Drives" at
            ' index 26 stands for all of them, bits 0 to 25: 2^26 - 1 = 67108863.
            mask = 2.0 ^ sel
            ' 2.0 ^ sel is a Double converted to Long; for index 26 it gives 67108864, so
            ' subtracting one yields the all-drives mask.
            If sel = 26 Then mask -= 1

            ' A missing NoDrives value reads as the default 0, meaning no drive is hidden.
            noDrives = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", 0)

            ' Hidden when every bit of mask is set; e.g. NoDrives 12 with C: (mask 4) is hidden.
            If (noDrives And mask) = mask Then
                If sel = 26 Then
                    PrLabel.Text = selectdrive + " Are Already Hidden.    "
                Else
                    PrLabel.Text = "Drive " + selectdrive + " Is Already Hidden.          "
                End If
            Else
                ' Or keeps the bits already set; e.g. NoDrives 4 (C:) plus D: (mask 8) gives 12.
                ' For All Drives with only some hidden, it sets the rest.
                noDrives = noDrives Or mask

                ' The value is written under HKEY_CURRENT_USER as a DWord, so only the current
                ' user's setting changes.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", noDrives, Microsoft.Win32.RegistryValueKind.DWord)
                If sel = 26 Then
                    PrLabel.Text = "Status: " + selectdrive + " Are Hidden.   "
                Else
                    PrLabel.Text = "Status: Drive " + selectdrive + " Is Now Hidden.    "
                End If

                ' The running Explorer processes are ended only when ApImd is checked; otherwise
                ' the value is written but nothing here restarts the shell.
                If ApImd.Checked = True Then
                    For Each runExplorer As Process In Process.GetProcessesByName("Explorer")
                        runExplorer.Kill()
                    Next
                End If
            End If
        Else
            ' SelectedIndex -1 means no list item is chosen, so nothing is read or written.
            PrLabel.Text = "HELP: Please Select A Drive.        "
        End If

    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShButton.Click

        Dim mask, noDrives As Long
        Dim sel As Integer
        Dim selectdrive As String = CStr(DSList.SelectedItem)

        sel = DSList.SelectedIndex
        If sel <> -1 Then
            mask = 2.0 ^ sel
            If sel = 26 Then mask -= 1

            noDrives = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", 0)

            ' Any set bit of the mask counts as hidden, so All Drives reports visible only when
            ' none of A: to Z: is hidden.
            If (noDrives And mask) = 0 Then
                If sel = 26 Then
                    PrLabel.Text = selectdrive + " Are Already Visible.     "
                Else
                    PrLabel.Text = "Drive " + selectdrive + " Is Already Visible.           "
                End If
            Else
                ' And Not clears only the mask bits; e.g. NoDrives 12 with C: (mask 4) leaves 8,
                ' so D: stays hidden.
                noDrives = noDrives And Not mask

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", noDrives, Microsoft.Win32.RegistryValueKind.DWord)
                If sel = 26 Then
                    PrLabel.Text = "Status: " + selectdrive + " Are Visible.  "
                Else
                    PrLabel.Text = "Status: Drive " + selectdrive + " Is Now Visible.     "
                End If

                If ApImd.Checked = True Then
                    For Each runExplorer As Process In Process.GetProcessesByName("Explorer")
                        runExplorer.Kill()
                    Next
                End If
            End If
        Else
            ' With no drive selected, the registry is left untouched and only the prompt is shown.
            PrLabel.Text = "HELP: Please Select A Drive.        "
        End If

    End Sub

End Class
