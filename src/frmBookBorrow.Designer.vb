<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookBorrow
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbBookID = New System.Windows.Forms.Label
        Me.lbBookName = New System.Windows.Forms.Label
        Me.lbID = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.btnBorrow = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbBookID
        '
        Me.lbBookID.AutoSize = True
        Me.lbBookID.Location = New System.Drawing.Point(20, 20)
        Me.lbBookID.Name = "lbBookID"
        '
        'lbBookName
        '
        Me.lbBookName.AutoSize = True
        Me.lbBookName.Location = New System.Drawing.Point(20, 45)
        Me.lbBookName.Name = "lbBookName"
        '
        'lbID
        '
        Me.lbID.AutoSize = True
        Me.lbID.Location = New System.Drawing.Point(20, 78)
        Me.lbID.Name = "lbID"
        Me.lbID.Text = "借阅用户ID:"
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(100, 75)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(124, 21)
        Me.txtUserID.TabIndex = 0
        '
        'btnBorrow
        '
        Me.btnBorrow.Location = New System.Drawing.Point(40, 115)
        Me.btnBorrow.Name = "btnBorrow"
        Me.btnBorrow.Size = New System.Drawing.Size(75, 29)
        Me.btnBorrow.TabIndex = 1
        Me.btnBorrow.Text = "借阅"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(150, 115)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 29)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "取消"
        '
        'frmBookBorrow
        '
        Me.AcceptButton = Me.btnBorrow
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(270, 165)
        Me.Controls.Add(Me.lbBookID)
        Me.Controls.Add(Me.lbBookName)
        Me.Controls.Add(Me.lbID)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.btnBorrow)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmBookBorrow"
        Me.Text = "借阅"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbBookID As System.Windows.Forms.Label
    Friend WithEvents lbBookName As System.Windows.Forms.Label
    Friend WithEvents lbID As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents btnBorrow As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
