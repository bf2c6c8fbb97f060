<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookSelect))
        Me.dgviewBook = New System.Windows.Forms.DataGridView
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.comboxFind = New System.Windows.Forms.ComboBox
        Me.btnBorrow = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSuperFind = New System.Windows.Forms.Button
        Me.gbSuperFind = New System.Windows.Forms.GroupBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.txtISBN = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.dgviewBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.gbSuperFind.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgviewBook
        '
        Me.dgviewBook.AllowUserToAddRows = False
        Me.dgviewBook.AllowUserToDeleteRows = False
        Me.dgviewBook.AllowUserToOrderColumns = True
        Me.dgviewBook.BackgroundColor = System.Drawing.Color.RosyBrown
        Me.dgviewBook.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewBook.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgviewBook.Location = New System.Drawing.Point(0, 0)
        Me.dgviewBook.Name = "dgviewBook"
        Me.dgviewBook.ReadOnly = True
        Me.dgviewBook.RowTemplate.Height = 23
        Me.dgviewBook.Size = New System.Drawing.Size(482, 195)
        Me.dgviewBook.TabIndex = 4
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(72, 55)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(136, 21)
        Me.txtFind.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "查找字段:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(342, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 26)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(342, 253)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(99, 26)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "确定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'comboxFind
        '
        Me.comboxFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboxFind.FormattingEnabled = True
        Me.comboxFind.Items.AddRange(New Object() {"书目名称", "图书ISBN", "图书作者", "书目ID", "所有书目"})
        Me.comboxFind.Location = New System.Drawing.Point(72, 20)
        Me.comboxFind.Name = "comboxFind"
        Me.comboxFind.Size = New System.Drawing.Size(136, 20)
        Me.comboxFind.TabIndex = 1
        '
        'btnBorrow
        '
        Me.btnBorrow.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBorrow.Location = New System.Drawing.Point(342, 214)
        Me.btnBorrow.Name = "btnBorrow"
        Me.btnBorrow.Size = New System.Drawing.Size(99, 26)
        Me.btnBorrow.TabIndex = 4
        Me.btnBorrow.Text = "借阅"
        Me.btnBorrow.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFind.Location = New System.Drawing.Point(16, 94)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(79, 26)
        Me.btnFind.TabIndex = 3
        Me.btnFind.Text = "查找"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSuperFind)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.comboxFind)
        Me.GroupBox1.Controls.Add(Me.btnFind)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtFind)
        Me.GroupBox1.Location = New System.Drawing.Point(43, 201)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 130)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "查找"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "查找条件:"
        '
        'btnSuperFind
        '
        Me.btnSuperFind.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSuperFind.Location = New System.Drawing.Point(113, 94)
        Me.btnSuperFind.Name = "btnSuperFind"
        Me.btnSuperFind.Size = New System.Drawing.Size(84, 26)
        Me.btnSuperFind.TabIndex = 67
        Me.btnSuperFind.Text = "高级查找"
        Me.btnSuperFind.UseVisualStyleBackColor = True
        '
        'gbSuperFind
        '
        Me.gbSuperFind.Controls.Add(Me.txtID)
        Me.gbSuperFind.Controls.Add(Me.Label4)
        Me.gbSuperFind.Controls.Add(Me.txtAuthor)
        Me.gbSuperFind.Controls.Add(Me.txtISBN)
        Me.gbSuperFind.Controls.Add(Me.txtName)
        Me.gbSuperFind.Controls.Add(Me.Label2)
        Me.gbSuperFind.Controls.Add(Me.Label5)
        Me.gbSuperFind.Controls.Add(Me.Label6)
        Me.gbSuperFind.Location = New System.Drawing.Point(43, 337)
        Me.gbSuperFind.Name = "gbSuperFind"
        Me.gbSuperFind.Size = New System.Drawing.Size(408, 114)
        Me.gbSuperFind.TabIndex = 67
        Me.gbSuperFind.TabStop = False
        Me.gbSuperFind.Text = " 高级查找"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(260, 71)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(138, 21)
        Me.txtID.TabIndex = 63
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "图书ID:"
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(261, 30)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(137, 21)
        Me.txtAuthor.TabIndex = 62
        '
        'txtISBN
        '
        Me.txtISBN.Location = New System.Drawing.Point(72, 66)
        Me.txtISBN.Name = "txtISBN"
        Me.txtISBN.Size = New System.Drawing.Size(136, 21)
        Me.txtISBN.TabIndex = 61
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(72, 28)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(136, 21)
        Me.txtName.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(219, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "作者:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "图书ISBN:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "图书名称:"
        '
        'frmBookSelect
        '
        Me.AcceptButton = Me.btnFind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(482, 457)
        Me.Controls.Add(Me.gbSuperFind)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnBorrow)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgviewBook)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBookSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "查找书目"
        CType(Me.dgviewBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbSuperFind.ResumeLayout(False)
        Me.gbSuperFind.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgviewBook As System.Windows.Forms.DataGridView
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents comboxFind As System.Windows.Forms.ComboBox
    Friend WithEvents btnBorrow As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSuperFind As System.Windows.Forms.Button
    Friend WithEvents gbSuperFind As System.Windows.Forms.GroupBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtISBN As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
