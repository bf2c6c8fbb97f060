''' <summary>
''' Lets the signed-in user borrow the book chosen in frmBookSelect, reading the book ID and grid
''' row index that form exposes. On load it shows the ID and name, and hides the user-ID box from
''' readers. The borrow button picks the borrower (the reader, the staff member, or a reader ID the
''' staff member typed, sent with flag User) and calls DBBorrow.BorrowBook. On an exception it shows
''' the message and stays open; after success or cancel, closing makes frmBookSelect visible again.
''' </summary>
Public Class frmBookBorrow

    Private Sub frmBookBorrow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '借阅的书目由frmBookSelect的BorrowBookID和BorrowNum给出
        lbBookID.Text = "书目ID: " & frmBookSelect.BorrowBookID
        lbBookName.Text = "书目名称: " & frmBookSelect.dgviewBook.Rows(frmBookSelect.BorrowNum).Cells("书目名称").Value
        If ConnStr_Start.UserKind = OwnerKind.User Then
            '读者只能为自己借书
            lbID.Visible = False
            txtUserID.Visible = False
        End If
    End Sub

    Private Sub btnBorrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrow.Click
        Dim strUser As String = ConnStr_Start.User.UserID
        Dim flag As Integer = ConnStr_Start.UserKind
        If ConnStr_Start.UserKind = OwnerKind.Staff Then
            strUser = ConnStr_Start.Staff.UserID
            '工作人员输入用户ID时为该读者借书
            If Not txtUserID.Text.Trim = "" Then
                strUser = txtUserID.Text.Trim
                flag = OwnerKind.User
            End If
        End If
        Try
            DBBorrow.BorrowBook(strUser, flag, frmBookSelect.BorrowBookID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End Try
        MsgBox("借书成功！", MsgBoxStyle.Information, "信息")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmBookBorrow_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '查找书目窗口重新显示时自动刷新
        frmBookSelect.Visible = True
    End Sub
End Class
