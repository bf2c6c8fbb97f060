'借还书各项工作的测试：每个测试用src/Library.sql新建数据库，像Sub Main一样设好登录用户，从主窗口打开各窗口并点击其按钮
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Default form instances; setting one to Nothing makes the next access build a new form, so
    ''' each test starts with fresh windows.
    ''' </summary>
    Dim Forms As LibraryManage.My.MyProject.MyForms = LibraryManage.My.MyProject.Forms
    ''' <summary>
    ''' Only the unique temporary path is used: the constructor deletes the file and CreateDB then
    ''' builds the database there.
    ''' </summary>
    Dim DBFile As String = IO.Path.GetTempFileName()
    Dim Messages As New List(Of String)
    ''' <summary>
    ''' MsgBox is modal, so the button handlers block; this timer ticks inside the message box's
    ''' loop and closes it, letting the clicked handler return.
    ''' </summary>
    Dim WithEvents Closer As New Timer With {.Interval = 50}

    Public Sub New()
        IO.File.Delete(DBFile)
        ' Redirects the shared connection string used by every RunSql call, both the tests' and
        ' the forms'.
        ConnStr_Start.ConnStr = "Data Source=" & DBFile
        ConnStr_Start.CreateDB()
        Closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        Forms.frmBookBorrow = Nothing
        Forms.frmBookReturn = Nothing
        Forms.frmBookSelect = Nothing
        Forms.frmMain = Nothing
        IO.File.Delete(DBFile)
    End Sub

    '记下弹出的消息框的文字并关闭它（Mono的MessageBoxForm）
    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        ' Reads Mono's private msgbox_text field by reflection and closes at most one box per
        ' tick.
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.Close()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub SignIn(ByVal kind As OwnerKind, ByVal UserID As String)
        ConnStr_Start.UserKind = kind
        ' Sets the kind directly instead of reading it from tbUser as Main does.
        If kind = OwnerKind.Staff Then ConnStr_Start.Staff.UserID = UserID Else ConnStr_Start.User.UserID = UserID
        Forms.frmMain.Show()
    End Sub

    Private Function OpenSelect(ByVal kind As OwnerKind, ByVal UserID As String) As frmBookSelect
        SignIn(kind, UserID)
        ' PerformClick runs the menu handler, which parents and shows the default search form.
        Forms.frmMain.mnuBookSelect.PerformClick()
        Return Forms.frmBookSelect
    End Function

    Private Function OpenReturn(ByVal kind As OwnerKind, ByVal UserID As String) As frmBookReturn
        SignIn(kind, UserID)
        Forms.frmMain.mnuBookReturn.PerformClick()
        Return Forms.frmBookReturn
    End Function

    '按查找字段和条件查找，返回表格中的书目ID
    Private Function Find(ByVal form As frmBookSelect, ByVal field As String, ByVal text As String) As String()
        ' The field text must match one of the form's search choices, e.g. "书目名称".
        form.comboxFind.Text = field
        form.txtFind.Text = text
        form.btnFind.PerformClick()
        Return Column(form, "书目ID")
    End Function

    Private Function Column(ByVal form As frmBookSelect, ByVal name As String) As String()
        Return (From r As DataGridViewRow In form.dgviewBook.Rows Select CStr(r.Cells(name).Value)).ToArray()
    End Function

    '在表格中选中书目并点击借阅，返回打开的借阅窗口
    Private Function Borrow(ByVal form As frmBookSelect, ByVal BookID As String) As frmBookBorrow
        form.dgviewBook.ClearSelection()
        ' The book must already be listed in the grid, e.g. by an earlier Find.
        form.dgviewBook.Rows(Array.IndexOf(Column(form, "书目ID"), BookID)).Selected = True
        form.btnBorrow.PerformClick()
        Return Forms.frmBookBorrow
    End Function

    '查找已借图书，返回列表中各行的“用户ID/图书ID”
    Private Function FindLoans(ByVal form As frmBookReturn, ByVal kind As Integer, ByVal UserID As String) As String()
        ' The kind box is set only when visible; the returned strings are "user ID/book ID".
        If form.cbFindKind.Visible Then form.cbFindKind.SelectedIndex = kind
        form.txtUserID.Text = UserID
        form.btnFind.PerformClick()
        Return (From i As ListViewItem In form.lsBook.Items Select i.SubItems(1).Text & "/" & i.SubItems(2).Text).ToArray()
    End Function

    Private Function Loans() As String()
        ' Read straight from tbBorrow and sorted as text, so "T001/1005" comes before "U001/1002".
        Return (From r As DataRow In ConnStr_Start.RunSql("select userid||'/'||bookid from tbBorrow order by 1").Rows Select CStr(r(0))).ToArray()
    End Function

    Private Function Station(ByVal BookID As String) As String
        ' The book must exist, since row 0 is read.
        Return ConnStr_Start.RunSql("select station from tbBook where bookid=@p0", BookID).Rows(0)(0)
    End Function

    <Fact>
    Public Sub SimpleSearch_ListsBooksWhoseFieldContainsText()
        Dim form As frmBookSelect = OpenSelect(OwnerKind.User, "U001")
        Assert.Equal({"1001", "1006"}, Find(form, "书目名称", "数据库"))
        ' The apostrophe reaches SQLite as a bound value, so the search still matches book 1005.
        Assert.Equal({"1005"}, Find(form, "书目名称", "Don't"))
        ' A blank condition is refused with a message; the returned IDs are not checked.
        Find(form, "图书作者", " ")
        Assert.Equal({"请输入你要查询的条件"}, Messages)
    End Sub

    <Fact>
    Public Sub AllBooks_ListsEveryBook()
        Dim form As frmBookSelect = OpenSelect(OwnerKind.User, "U001")
        Assert.Equal({"1001", "1002", "1003", "1004", "1005", "1006"}, Find(form, "所有书目", ""))
    End Sub

    <Fact>
    Public Sub AdvancedSearch_NarrowsByEveryFilledBox()
        Dim form As frmBookSelect = OpenSelect(OwnerKind.User, "U001")
        form.btnSuperFind.PerformClick()
        form.btnFind.PerformClick()
        Assert.Equal({"您未输入任何查询条件无法进行查询，请输入查询条件"}, Messages)
        form.txtName.Text = "数据"
        form.txtAuthor.Text = "王"
        form.btnFind.PerformClick()
        Assert.Equal({"1001"}, Column(form, "书目ID"))
        ' The second click leaves advanced mode, so the simple search works again.
        form.btnSuperFind.PerformClick()
        Assert.True(form.comboxFind.Enabled)
        Assert.Equal({"1005"}, Find(form, "书目ID", "1005"))
    End Sub

    <Fact>
    Public Sub Borrow_ForReaderRecordsLoanAndSearchShowsLent()
        Dim form As frmBookSelect = OpenSelect(OwnerKind.Staff, "Admin")
        Find(form, "书目ID", "1003")
        Dim borrowForm As frmBookBorrow = Borrow(form, "1003")
        ' The borrow window hides the search form; closing it shows the form again, and the grid
        ' then shows book 1003 as lent.
        Assert.False(form.Visible)
        borrowForm.txtUserID.Text = "U002"
        borrowForm.btnBorrow.PerformClick()
        Assert.Equal({"借书成功！"}, Messages)
        Assert.Equal({"T001/1005", "U001/1002", "U002/1003"}, Loans())
        Assert.True(form.Visible)
        Assert.Equal({"借出"}, Column(form, "状态一"))
    End Sub

    <Fact>
    Public Sub Borrow_RefusesNoRowLentBookAndUnknownUser()
        Dim form As frmBookSelect = OpenSelect(OwnerKind.Staff, "Admin")
        Find(form, "所有书目", "")
        form.dgviewBook.ClearSelection()
        ' With no row selected the borrow is refused before any borrow window opens.
        form.btnBorrow.PerformClick()
        Dim borrowForm As frmBookBorrow = Borrow(form, "1002")
        borrowForm.txtUserID.Text = "U002"
        borrowForm.btnBorrow.PerformClick()
        borrowForm.btnCancel.PerformClick()
        ' Book 1002 is already lent to U001; X9 fails the user check before any insert, so 1003
        ' stays 在馆.
        borrowForm = Borrow(form, "1003")
        borrowForm.txtUserID.Text = "X9"
        borrowForm.btnBorrow.PerformClick()
        Assert.Equal({"请选择你要借阅的书目！", "该书已借出，无法借阅", "用户ID X9 不存在，无法借书"}, Messages)
        Assert.Equal({"T001/1005", "U001/1002"}, Loans())
        Assert.Equal("在馆", Station("1003"))
    End Sub

    <Fact>
    Public Sub FindLoans_ReaderSeesOwnAndStaffFindsSingleUser()
        Assert.Equal({"U001/1002"}, FindLoans(OpenReturn(OwnerKind.User, "U001"), 0, ""))
        Forms.frmBookReturn = Nothing
        Dim form As frmBookReturn = OpenReturn(OwnerKind.Staff, "T001")
        ' A staff member searching by user with an empty ID box is prompted and gets no rows.
        Assert.Empty(FindLoans(form, 1, ""))
        Assert.Equal({"U001/1002"}, FindLoans(form, 1, "U001"))
        Assert.Equal({"T001/1005"}, FindLoans(form, 0, ""))
        ' U002 has no loans, which produces the second message.
        Assert.Empty(FindLoans(form, 1, "U002"))
        Assert.Equal({"您未输入查找的用户的ID号，请重新输入", "没有在借的书目"}, Messages)
    End Sub

    <Fact>
    Public Sub Return_RemovesLoanAndShelvesBook()
        Dim form As frmBookReturn = OpenReturn(OwnerKind.User, "U001")
        FindLoans(form, 0, "")
        form.lsBook.Items(0).Selected = True
        form.btnReturn.PerformClick()
        Assert.Equal({"T001/1005"}, Loans())
        Assert.Equal("在馆", Station("1002"))
        Assert.Empty(form.lsBook.Items)
        form.btnReturn.PerformClick()
        Assert.Equal({"还书成功！", "未选择图书，请选择你要归还的图书"}, Messages)
        Forms.frmBookReturn = Nothing
        form = OpenReturn(OwnerKind.Staff, "T001")
        '查找后改了ID框再归还，没有借阅被删除时书目仍为借出
        FindLoans(form, 1, "T001")
        form.txtUserID.Text = "U002"
        form.lsBook.Items(0).Selected = True
        form.btnReturn.PerformClick()
        Assert.Equal("借出", Station("1005"))
        '工作人员的ID框中留有用户ID时，按本用户查找后归还的是自己的借阅
        Assert.Equal({"T001/1005"}, FindLoans(form, 0, "U001"))
        form.lsBook.Items(0).Selected = True
        form.btnReturn.PerformClick()
        Assert.Empty(Loans())
    End Sub

    <Fact>
    Public Sub AllUsers_AdminSeesEveryLoanOtherStaffOnlyReaders()
        ' T001 is staff but not Admin, so only the reader loan is listed.
        Assert.Equal({"U001/1002"}, FindLoans(OpenReturn(OwnerKind.Staff, "T001"), 2, ""))
        Forms.frmBookReturn = Nothing
        Dim form As frmBookReturn = OpenReturn(OwnerKind.Staff, "Admin")
        Assert.Equal({"U001/1002", "T001/1005"}, FindLoans(form, 2, ""))
        '权限内所有用户中归还工作人员的借阅
        form.lsBook.Items(1).Selected = True
        form.btnReturn.PerformClick()
        Assert.Equal({"U001/1002"}, Loans())
        Assert.Equal("在馆", Station("1005"))
    End Sub
End Class
