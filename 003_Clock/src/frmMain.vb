' Shows the current time in a label that a timer refreshes, and gives that label a right-click
' menu for colour, calendar, always-on-top and exit. Each toggle item's check mark records its own
' state. The calendar item's mark decides which size the form takes. The top-most item's mark is
' kept equal to the form's TopMost, and both start true on load.
Partial Public Class frmMain

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the message loop on the My.Forms default instance, so closing that form ends the
        ' program.
        System.Windows.Forms.Application.Run(My.Forms.frmMain)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Whole seconds only, e.g. 14:05:09, so the time fits the label.
        lblKlok.Text = Date.Now.TimeOfDay.ToString("hh\:mm\:ss")
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Application.Exit()
    End Sub

    Private Sub lblKlok_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblKlok.MouseUp


        ' A fixed offset in the form's client coordinates, so the menu opens at the same spot
        ' wherever the label was clicked.
        Dim puntObject As New Point(20, 20)

        If e.Button = MouseButtons.Right Then
            cmnuClock.Show(Me, puntObject)
        End If

    End Sub

    Private Sub mnuIClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIClock.Click

        Dim myDialog As New ColorDialog

        myDialog.AllowFullOpen = False
        myDialog.ShowHelp = True
        ' Starting from the current colour means OK without a new pick keeps the label as it was.
        myDialog.Color = lblKlok.ForeColor
        If myDialog.ShowDialog() = DialogResult.OK Then
            lblKlok.ForeColor = myDialog.Color
        End If

    End Sub

    Private Sub mnuICalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuICalendar.Click

        If mnuICalendar.Checked = False Then
            mnuICalendar.Checked = True
            ' Sets the outer size, border and title bar included, unlike the ClientSize restored
            ' below.
            Me.Size = New Size(176, 220)
        Else
            mnuICalendar.Checked = False
            ' The designed client size: it holds the time and ends above the calendar at y=57.
            Me.ClientSize = New Size(181, 54)
        End If

    End Sub

    Private Sub mnuITopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuITopMost.Click

        If mnuITopMost.Checked = True Then
            mnuITopMost.Checked = False
            Me.TopMost = False
        Else
            mnuITopMost.Checked = True
            Me.TopMost = True
        End If

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both are set together so the check mark matches TopMost from the start, since the click
        ' handler reads the mark to decide which way to switch.
        mnuITopMost.Checked = True
        Me.TopMost = True
    End Sub
End Class
