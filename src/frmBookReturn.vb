''' <summary>
''' Lists books that are still on loan and returns the selected one through DBBorrow. Load builds
''' six ListView columns, sets UserStr to the logged-in staff or user ID, and hides the search
''' controls from non-staff accounts. btnFind_Click chooses an ID and kind flag from the search
''' mode, fills the list from DBBorrow.SelectBookBorrow, and enables the return button.
''' btnReturn_Click reads the user ID and book ID from the selected row by position and passes them
''' to DBBorrow.ReturnBook. The return button starts disabled, so a find has to run before any
''' return.
''' </summary>
Public Class frmBookReturn
    ''' <summary>
    ''' Default ID for finds and returns when no other user is chosen; Load sets it.
    ''' </summary>
    Dim UserStr As String
    ''' <summary>
    ''' Parallel to FieldStr: header i is shown over DataTable field i.
    ''' </summary>
    Dim columnStr(0 To 5) As String
    Dim FieldStr(0 To 5) As String

    '还书
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Dim strUser As String = UserStr
        ' Starts as the logged-in account's kind; together with strUser it tells ReturnBook whose
        ' loan to close.
        Dim flag As Integer = ConnStr_Start.UserKind
        If ConnStr_Start.UserKind = OwnerKind.Staff Then
            If Not txtUserID.Text.Trim = "" Then
                strUser = txtUserID.Text.Trim
                ' Staff acting for a typed user ID pass the reader's kind instead of their own.
                flag = OwnerKind.User
            End If
        End If
        If lsBook.SelectedItems.Count <= 0 Then
            MsgBox("未选择图书，请选择你要归还的图书", MsgBoxStyle.Information, "信息")
            Return
        End If
        ' Only the first selected row is returned, even if several are selected.
        Dim index As Integer = lsBook.SelectedItems(0).Index
        ' Rows in this mode can belong to different readers, so the row's own user ID (column 1)
        ' and the User kind override both the ID box and the staff account.
        If cbFindKind.Text.Trim = "权限内所有用户" Then
            flag = OwnerKind.User
            strUser = lsBook.Items(index).SubItems(1).Text.Trim

        End If
        ' Subitem 2 holds the book ID, taken from the "bookid" field.
        DBBorrow.ReturnBook(strUser, flag, lsBook.Items(index).SubItems(2).Text.Trim)
        ' The row is removed only after ReturnBook returns without throwing.
        lsBook.Items.RemoveAt(lsBook.SelectedItems(0).Index)
        MsgBox("还书成功！", MsgBoxStyle.Information, "信息")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim tb As DataTable
        Dim str As String = UserStr
        ' Non-staff accounts skip the Select below, so they only ever search their own UserStr
        ' with their own kind.
        Dim Intflag As Integer = ConnStr_Start.UserKind
        lsBook.Items.Clear()
        If ConnStr_Start.UserKind = OwnerKind.Staff Then
            Select Case cbFindKind.SelectedIndex
                Case 0
                    ' 本用户 ignores the ID box; clear it so that a return uses the staff member's own ID.
                    txtUserID.Text = ""
                Case 1
                    If txtUserID.Text.Trim = "" Then
                        MsgBox("您未输入查找的用户的ID号，请重新输入", MsgBoxStyle.Exclamation, "错误")
                        Return
                    End If
                    str = txtUserID.Text.Trim
                    Intflag = OwnerKind.User
                Case 2
                    ' Case 2 passes a keyword instead of an ID: "All" for the Admin account and
                    ' "AllUser" for other staff, keeping the staff kind flag.
                    If ConnStr_Start.Staff.UserID = "Admin" Then
                        str = "All"
                    Else
                        str = "AllUser"
                    End If

            End Select
        End If

        tb = DBBorrow.SelectBookBorrow(str, Intflag)
        If Not tb Is Nothing Then
            If tb.Rows.Count <= 0 Then
                MsgBox("没有在借的书目", MsgBoxStyle.Information, "消息")
                ' An empty result disables returns and exits before the button is enabled again at
                ' the end.
                btnReturn.Enabled = False
                Return
            End If
            Dim dtv As New DataView(tb)
            For Each dr As DataRowView In dtv
                Dim item As Windows.Forms.ListViewItem

                ' FieldStr must keep the same order as columnStr, since the return handler reads
                ' subitems 1 and 2 by position.
                item = New Windows.Forms.ListViewItem(dr(FieldStr(0)).ToString)
                item.SubItems.Add(dr(FieldStr(1)).ToString)
                item.SubItems.Add(dr(FieldStr(2)).ToString)
                item.SubItems.Add(dr(FieldStr(3)).ToString)
                item.SubItems.Add(dr(FieldStr(4)).ToString)
                item.SubItems.Add(dr(FieldStr(5)).ToString)
                lsBook.Items.Add(item)
            Next
        End If
        btnReturn.Enabled = True

    End Sub

    Private Sub frmBookReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ConnStr_Start.UserKind = OwnerKind.Staff Then
            ' Setting the index here also runs cbFindKind_SelectedIndexChanged, which sets whether
            ' the ID box is enabled.
            cbFindKind.SelectedIndex = 1
            UserStr = ConnStr_Start.Staff.UserID
        Else

            lbID.Visible = False
            txtUserID.Visible = False
            lbKind.Visible = False
            cbFindKind.Visible = False
            UserStr = ConnStr_Start.User.UserID

        End If
        ' Details view is required for the column headers and subitems to appear.
        lsBook.View = Windows.Forms.View.Details


        '添加标题，添加列
        columnStr(0) = "用户姓名"
        columnStr(1) = "用户ID"
        columnStr(2) = "图书ID"
        columnStr(3) = "书籍名称"
        columnStr(4) = "ISBN"
        columnStr(5) = "借阅时间"
        FieldStr(0) = "name"
        FieldStr(1) = "userid"
        FieldStr(2) = "bookid"
        FieldStr(3) = "bookname"
        FieldStr(4) = "ISBN"
        FieldStr(5) = "borrowtime"
        Dim i As Integer
        For i = 0 To 5
            lsBook.Columns.Add(columnStr(i), 70, Windows.Forms.HorizontalAlignment.Left)
        Next
        ' Stays disabled until btnFind_Click loads at least one row.
        btnReturn.Enabled = False
    End Sub

    Private Sub cbFindKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFindKind.SelectedIndexChanged
        ' The mode is matched by its display text, not by index; only the single-user mode lets
        ' the ID box be edited.
        Dim strkind As String = cbFindKind.Text.Trim
        If strkind = "本用户" Then
            txtUserID.Enabled = False
        ElseIf strkind = "权限内所有用户" Then
            txtUserID.Enabled = False
        ElseIf strkind = "单个用户" Then
            txtUserID.Enabled = True

        End If

    End Sub
End Class
