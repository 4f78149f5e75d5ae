' Tests the drive-hiding form against the per-user Explorer policy value NoDrives, a bit mask in
' which list index n sets bit 1 << n (index 2 is C: and bit 4, index 25 is Z:, and index 26 means
' every drive). Each test starts with the value removed and the immediate-effect box cleared. It
' then picks an entry and clicks Hide or Show, and moves the mouse over the form so the status
' label falls back from help text to the last status. The registry store is redirected before the
' first registry call, and one test runs a copied sleep program named Explorer to see that
' immediate effect ends it.
Imports Microsoft.Win32

Public Class HideDrivesTests
    Implements IDisposable

    Const ExplorerKey As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"

    ''' <summary>
    ''' Mono keeps HKCU under $HOME/.mono/registry (MONO_REGISTRY_PATH moves only HKLM), so the
    ''' store is pointed at a folder of the tests' own before the first registry call.
    ''' </summary>
    Shared Sub New()
        Dim store As String = IO.Path.Combine(IO.Path.GetTempPath(), "Apps.VbTests.registry." & Process.GetCurrentProcess().Id)
        GetType(Registry).Assembly.GetType("Microsoft.Win32.KeyHandler").GetField("user_store", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, store)
    End Sub

    Private ReadOnly form As New HideDrives.HdForm()
    Private ReadOnly status As ToolStripItem

    Public Sub New()
        ' NoDrives is deleted, without error when it is absent, so each test starts from an empty
        ' mask; NoDrivePickedAsksForOne relies on the value staying absent.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").DeleteValue("NoDrives", False)
        form.Show()
        status = Find(Of StatusStrip)(form, "StatusBar").Items("HSLabel")
        ' The box is cleared so hides and shows here end no process named Explorer; only
        ' ImmediateEffectEndsExplorer sets it.
        Find(Of CheckBox)(form, "ApImd").Checked = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>Picks the list entry and presses the button; returns the status it leaves.</summary>
    Private Function Press(button As String, index As Integer) As String
        Find(Of ComboBox)(form, "DSList").SelectedIndex = index
        Find(Of Button)(form, button).PerformClick()
        ' Moving over the form makes the label show the last status rather than help text, as
        ' MouseMovesShowHelpThenTheLastStatus checks.
        MouseMove(form)
        Return status.Text.Trim()
    End Function

    Private Function NoDrives() As Object
        Return Registry.GetValue(ExplorerKey, "NoDrives", Nothing)
    End Function

    <Fact>
    Public Sub HideSetsTheDrivesBitOnce()
        Assert.Equal("Status: Drive C: Is Now Hidden.", Press("HdButton", 2))
        ' Hiding C: sets bit 2, giving 4; the second hide reports the drive as already hidden and
        ' leaves the mask unchanged.
        Assert.Equal(4, NoDrives())
        Assert.Equal("Drive C: Is Already Hidden.", Press("HdButton", 2))
        Assert.Equal(4, NoDrives())
    End Sub

    <Fact>
    Public Sub ShowClearsTheDrivesBitOnce()
        Press("HdButton", 2)
        Press("HdButton", 3)
        Assert.Equal("Status: Drive C: Is Now Visible.", Press("ShButton", 2))
        ' Hiding C: and D: gives 4 + 8 = 12; showing C: clears bit 2 and leaves 8.
        Assert.Equal(8, NoDrives())
        Assert.Equal("Drive C: Is Already Visible.", Press("ShButton", 2))
        Assert.Equal(8, NoDrives())
    End Sub

    <Fact>
    Public Sub AllDrivesHideAndShowEveryDriveWithTheirOwnWording()
        Press("HdButton", 2)
        Assert.Equal("Status: All Drives Are Hidden.", Press("HdButton", 26))
        ' All drives set bits 0 to 25, so (1 << 26) - 1 = 67108863, and a later Z: hide finds its
        ' bit already set.
        Assert.Equal((1 << 26) - 1, NoDrives())
        Assert.Equal("All Drives Are Already Hidden.", Press("HdButton", 26))
        Assert.Equal("Drive Z: Is Already Hidden.", Press("HdButton", 25))
        Press("ShButton", 3)
        Assert.Equal("Status: All Drives Are Visible.", Press("ShButton", 26))
        ' Showing all drives writes 0 rather than removing the value.
        Assert.Equal(0, NoDrives())
        Assert.Equal("All Drives Are Already Visible.", Press("ShButton", 26))
        Assert.Equal(0, NoDrives())
    End Sub

    <Fact>
    Public Sub NoDrivePickedAsksForOne()
        Assert.Equal("HELP: Please Select A Drive.", Press("HdButton", -1))
        Assert.Equal("HELP: Please Select A Drive.", Press("ShButton", -1))
        ' With nothing picked, neither button writes the value, so it stays absent.
        Assert.Null(NoDrives())
    End Sub

    <Fact>
    Public Sub MouseMovesShowHelpThenTheLastStatus()
        Press("HdButton", 2)
        MouseMove(Find(Of Button)(form, "HdButton"))
        Assert.Equal("HELP: Hide The Specified Drive.", status.Text.Trim())
        MouseMove(Find(Of Button)(form, "ShButton"))
        Assert.Equal("HELP: Show The Specified Drive.", status.Text.Trim())
        Raise(Find(Of CheckBox)(form, "ApImd"), "OnMouseHover", EventArgs.Empty)
        Assert.Equal("NOTE: Explorer Will Restart.", status.Text.Trim())
        MouseMove(form)
        Assert.Equal("Status: Drive C: Is Now Hidden.", status.Text.Trim())
    End Sub

    <Fact>
    Public Sub ImmediateEffectEndsExplorer()
        Dim explorer As String = IO.Path.Combine(IO.Path.GetTempPath(), "Apps.VbTests." & Process.GetCurrentProcess().Id, "Explorer")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(explorer))
        ' A copy of sleep run under the name Explorer lives 60 seconds on its own, so its exit
        ' within 5 seconds shows that the hide with immediate effect ended it.
        IO.File.Copy("/bin/sleep", explorer, True)
        Using shell As Process = Process.Start(explorer, "60")
            Find(Of CheckBox)(form, "ApImd").Checked = True
            Press("HdButton", 3)
            Assert.True(shell.WaitForExit(5000))
        End Using
    End Sub

End Class
