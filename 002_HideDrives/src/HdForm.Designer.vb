<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HdForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HdForm))
        Me.DSList = New System.Windows.Forms.ComboBox()
        Me.HdButton = New System.Windows.Forms.Button()
        Me.ShButton = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.HSLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CpLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ApImd = New System.Windows.Forms.CheckBox()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'DSList
        '
        Me.DSList.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DSList.ForeColor = System.Drawing.Color.Black
        Me.DSList.FormattingEnabled = True
        Me.DSList.Items.AddRange(New Object() {"A:", "B:", "C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "W:", "X:", "Y:", "Z:", "All Drives"})
        Me.DSList.Location = New System.Drawing.Point(12, 24)
        Me.DSList.MaxDropDownItems = 2
        Me.DSList.Name = "DSList"
        Me.DSList.Size = New System.Drawing.Size(120, 24)
        Me.DSList.TabIndex = 0
        Me.DSList.Text = "Select A Drive"
        '
        'HdButton
        '
        Me.HdButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HdButton.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HdButton.Location = New System.Drawing.Point(156, 25)
        Me.HdButton.Name = "HdButton"
        Me.HdButton.Size = New System.Drawing.Size(80, 23)
        Me.HdButton.TabIndex = 1
        Me.HdButton.Text = "Hide Drive"
        Me.HdButton.UseVisualStyleBackColor = False
        '
        'ShButton
        '
        Me.ShButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ShButton.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ShButton.Location = New System.Drawing.Point(242, 25)
        Me.ShButton.Name = "ShButton"
        Me.ShButton.Size = New System.Drawing.Size(89, 23)
        Me.ShButton.TabIndex = 2
        Me.ShButton.Text = "Show Drive"
        Me.ShButton.UseVisualStyleBackColor = False
        '
        'StatusBar
        '
        Me.StatusBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusBar.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HSLabel, Me.PrLabel, Me.CpLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 102)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(343, 22)
        Me.StatusBar.TabIndex = 4
        '
        'HSLabel
        '
        Me.HSLabel.ActiveLinkColor = System.Drawing.Color.Red
        Me.HSLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.HSLabel.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HSLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HSLabel.LinkColor = System.Drawing.Color.Blue
        Me.HSLabel.Name = "HSLabel"
        Me.HSLabel.Size = New System.Drawing.Size(202, 17)
        Me.HSLabel.Text = "Status: Machine Idle.                   "
        '
        'PrLabel
        '
        Me.PrLabel.Name = "PrLabel"
        Me.PrLabel.Size = New System.Drawing.Size(202, 16)
        Me.PrLabel.Text = "Status: Machine Idle.                   "
        Me.PrLabel.Visible = False
        '
        'CpLabel
        '
        Me.CpLabel.ForeColor = System.Drawing.Color.DodgerBlue
        Me.CpLabel.Name = "CpLabel"
        Me.CpLabel.Size = New System.Drawing.Size(127, 17)
        Me.CpLabel.Text = "© VALREVEX Inc., 2010."
        Me.CpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ApImd
        '
        Me.ApImd.AutoSize = True
        Me.ApImd.Checked = True
        Me.ApImd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ApImd.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApImd.Location = New System.Drawing.Point(12, 69)
        Me.ApImd.Name = "ApImd"
        Me.ApImd.Size = New System.Drawing.Size(189, 20)
        Me.ApImd.TabIndex = 5
        Me.ApImd.Text = "Apply With Immediate Effect"
        Me.ApImd.UseVisualStyleBackColor = True
        '
        'HdForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(343, 124)
        Me.Controls.Add(Me.ApImd)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.ShButton)
        Me.Controls.Add(Me.HdButton)
        Me.Controls.Add(Me.DSList)
        Me.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "HdForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hide'Em"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DSList As System.Windows.Forms.ComboBox
    Friend WithEvents HdButton As System.Windows.Forms.Button
    Friend WithEvents ShButton As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents HSLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ApImd As System.Windows.Forms.CheckBox
    Private WithEvents PrLabel As System.Windows.Forms.ToolStripStatusLabel
    Protected WithEvents CpLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
