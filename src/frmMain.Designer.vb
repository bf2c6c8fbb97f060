<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuBookSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBookReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBookSelect, Me.mnuBookReturn})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuBookSelect
        '
        Me.mnuBookSelect.Name = "mnuBookSelect"
        Me.mnuBookSelect.Text = "查找书目"
        '
        'mnuBookReturn
        '
        Me.mnuBookReturn.Name = "mnuBookReturn"
        Me.mnuBookReturn.Text = "还书"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图书管理系统"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuBookSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBookReturn As System.Windows.Forms.ToolStripMenuItem
End Class
