<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookReturn
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookReturn))
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.lbID = New System.Windows.Forms.Label
        Me.lsBook = New System.Windows.Forms.ListView
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnReturn = New System.Windows.Forms.Button
        Me.lbKind = New System.Windows.Forms.Label
        Me.cbFindKind = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(161, 199)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 29)
        Me.btnFind.TabIndex = 0
        Me.btnFind.Text = "查找已借图书"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(12, 228)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(124, 21)
        Me.txtUserID.TabIndex = 1
        '
        'lbID
        '
        Me.lbID.AutoSize = True
        Me.lbID.Location = New System.Drawing.Point(12, 207)
        Me.lbID.Name = "lbID"
        Me.lbID.Size = New System.Drawing.Size(71, 12)
        Me.lbID.TabIndex = 2
        Me.lbID.Text = "查找用户ID:"
        '
        'lsBook
        '
        Me.lsBook.BackColor = System.Drawing.Color.Gainsboro
        Me.lsBook.Dock = System.Windows.Forms.DockStyle.Top
        Me.lsBook.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lsBook.FullRowSelect = True
        Me.lsBook.GridLines = True
        Me.lsBook.HideSelection = False
        Me.lsBook.HoverSelection = True
        Me.lsBook.Location = New System.Drawing.Point(0, 0)
        Me.lsBook.MultiSelect = False
        Me.lsBook.Name = "lsBook"
        Me.lsBook.Size = New System.Drawing.Size(595, 154)
        Me.lsBook.TabIndex = 10
        Me.lsBook.UseCompatibleStateImageBehavior = False
        Me.lsBook.View = System.Windows.Forms.View.Details
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(407, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 29)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "确定"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReturn
        '
        Me.btnReturn.Location = New System.Drawing.Point(300, 199)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(75, 29)
        Me.btnReturn.TabIndex = 13
        Me.btnReturn.Text = "归还"
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'lbKind
        '
        Me.lbKind.AutoSize = True
        Me.lbKind.Location = New System.Drawing.Point(12, 166)
        Me.lbKind.Name = "lbKind"
        Me.lbKind.Size = New System.Drawing.Size(59, 12)
        Me.lbKind.TabIndex = 15
        Me.lbKind.Text = "查找类型:"
        '
        'cbFindKind
        '
        Me.cbFindKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFindKind.FormattingEnabled = True
        Me.cbFindKind.Items.AddRange(New Object() {"本用户", "单个用户", "权限内所有用户"})
        Me.cbFindKind.Location = New System.Drawing.Point(14, 182)
        Me.cbFindKind.Name = "cbFindKind"
        Me.cbFindKind.Size = New System.Drawing.Size(121, 20)
        Me.cbFindKind.TabIndex = 16
        '
        'frmBookReturn
        '
        Me.AcceptButton = Me.btnReturn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(595, 256)
        Me.Controls.Add(Me.cbFindKind)
        Me.Controls.Add(Me.lbKind)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.lsBook)
        Me.Controls.Add(Me.lbID)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.btnFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBookReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "还书"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lbID As System.Windows.Forms.Label
    Friend WithEvents lsBook As System.Windows.Forms.ListView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents lbKind As System.Windows.Forms.Label
    Friend WithEvents cbFindKind As System.Windows.Forms.ComboBox
End Class
