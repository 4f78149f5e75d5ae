' Drives the clock's main form in-process: each test builds and shows a fresh form, reaches its
' timer, menu items and label through the Ui helpers, and calls their protected event methods or
' PerformClick in place of real input. Dialogs, the context menu's own loop and the application
' loop are ended from queued messages or timer ticks, so no test waits on a user.
Imports System.Drawing
Imports Clock

Public Class ClockTests
    Implements IDisposable

    Private ReadOnly form As New frmMain()

    ''' <summary>
    ''' Show runs the form's load handling, so the TopMost state checked at the start of a test is
    ''' the one load leaves.
    ''' </summary>
    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Menu(name As String) As MenuItem
        Return Member(Of MenuItem)(form, name)
    End Function

    <Fact>
    Public Sub TickShowsTheTimeOfDay()
        Dim timer As Timer = Member(Of Timer)(form, "Timer1")
        Assert.True(timer.Enabled)
        Assert.Equal(1000, timer.Interval)
        ' OnTick is invoked directly, so the label updates without waiting out the 1000 ms
        ' interval.
        Raise(timer, "OnTick", EventArgs.Empty)
        Dim text As String = Find(Of Label)(form, "lblKlok").Text
        Assert.Matches("^\d\d:\d\d:\d\d$", text)
        Dim shown As TimeSpan = TimeSpan.Parse(text)
        ' The label shows whole seconds and is read just after the tick, so it trails the clock by
        ' 0 to about 2 seconds; for example, 12:00:05.7 now against 12:00:05 shown gives 0.7.
        Assert.InRange((Date.Now.TimeOfDay - shown).TotalSeconds, 0, 2)
    End Sub

    <Fact>
    Public Sub TopMostIsOnAtLoadAndToggles()
        Assert.True(form.TopMost)
        Assert.True(Menu("mnuITopMost").Checked)
        Menu("mnuITopMost").PerformClick()
        Assert.False(form.TopMost)
        Assert.False(Menu("mnuITopMost").Checked)
        Menu("mnuITopMost").PerformClick()
        Assert.True(form.TopMost)
        Assert.True(Menu("mnuITopMost").Checked)
    End Sub

    <Fact>
    Public Sub CalendarTogglesTheFormSize()
        Menu("mnuICalendar").PerformClick()
        ' The first click is checked against the outer size, 176 by 220, and the second against
        ' the client size, 181 by 54, so each state is pinned by a different measure.
        Assert.Equal(New Size(176, 220), form.Size)
        Assert.True(Menu("mnuICalendar").Checked)
        Menu("mnuICalendar").PerformClick()
        Assert.Equal(New Size(181, 54), form.ClientSize)
        Assert.False(Menu("mnuICalendar").Checked)
    End Sub

    <Fact>
    Public Sub ColorAnsweredOkColoursTheTime()
        AnswerDialog(Sub() Menu("mnuIClock").PerformClick(), "Color", Color.Red)
        Assert.Equal(Color.Red.ToArgb(), Find(Of Label)(form, "lblKlok").ForeColor.ToArgb())
    End Sub

    <Fact>
    Public Sub RightClickOnTheTimeOpensTheMenu()
        Dim menu As ContextMenu = Member(Of ContextMenu)(form, "cmnuClock")
        Dim opened As Boolean = False
        ' The menu's own loop runs until it closes; a message queued when it opens closes it.
        AddHandler menu.Popup,
            Sub()
                opened = True
                form.BeginInvoke(New Action(Sub() menu.GetType().GetMethod("Hide", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, Nothing)))
            End Sub
        ' A left-button release on the label must leave the menu closed; only a right-button
        ' release opens it.
        Raise(Find(Of Label)(form, "lblKlok"), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.False(opened)
        Raise(Find(Of Label)(form, "lblKlok"), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(opened)
        ' The label and the tray icon share this one context menu.
        Assert.Same(menu, Member(Of NotifyIcon)(form, "NotifyIcon1").ContextMenu)
    End Sub

    <Fact>
    Public Sub ExitEndsTheApplicationsForms()
        Dim ticks As Integer = 0
        Using timer As New Timer With {.Interval = 100}
            ' The second tick comes only if Exit left the loop running; it closes the form.
            AddHandler timer.Tick,
                Sub()
                    ticks += 1
                    If ticks = 1 Then Menu("mnuExit").PerformClick() Else form.Close()
                End Sub
            timer.Start()
            Application.Run(form)
        End Using
        ' A single tick shows that Application.Run returned after Exit, and an empty OpenForms
        ' shows the form closed as well.
        Assert.Equal(1, ticks)
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
