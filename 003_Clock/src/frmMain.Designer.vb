Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblKlok As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmnuClock As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents mnuIClock As System.Windows.Forms.MenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIExtra As System.Windows.Forms.MenuItem
    Friend WithEvents mnuICalendar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuITopMost As System.Windows.Forms.MenuItem
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblKlok = New System.Windows.Forms.Label
        Me.cmnuClock = New System.Windows.Forms.ContextMenu
        Me.mnuIClock = New System.Windows.Forms.MenuItem
        Me.mnuITopMost = New System.Windows.Forms.MenuItem
        Me.mnuIExtra = New System.Windows.Forms.MenuItem
        Me.mnuICalendar = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.SuspendLayout()
        '
        'lblKlok
        '
        Me.lblKlok.BackColor = System.Drawing.SystemColors.Control
        Me.lblKlok.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKlok.Location = New System.Drawing.Point(9, 0)
        Me.lblKlok.Name = "lblKlok"
        Me.lblKlok.Size = New System.Drawing.Size(168, 48)
        Me.lblKlok.TabIndex = 0
        '
        'cmnuClock
        '
        Me.cmnuClock.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIClock, Me.mnuITopMost, Me.mnuIExtra, Me.MenuItem2, Me.mnuExit})
        '
        'mnuIClock
        '
        Me.mnuIClock.Index = 0
        Me.mnuIClock.Text = "Color"
        '
        'mnuITopMost
        '
        Me.mnuITopMost.Checked = True
        Me.mnuITopMost.Index = 1
        Me.mnuITopMost.Text = "TopMost"
        '
        'mnuIExtra
        '
        Me.mnuIExtra.Index = 2
        Me.mnuIExtra.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuICalendar})
        Me.mnuIExtra.Text = "Extra"
        '
        'mnuICalendar
        '
        Me.mnuICalendar.Index = 0
        Me.mnuICalendar.Text = "Calendar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "Exit"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.cmnuClock
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(6, 57)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(181, 54)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.lblKlok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Opacity = 0.5
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CalmeNo Clock v2.0.1"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
