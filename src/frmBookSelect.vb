''' <summary>
''' A book search form that fills a grid by passing a search kind and search text to
''' ConnStr_Start.Book.SelectBook, and hands the chosen book to frmBookBorrow. The simple mode maps
''' the combo box text to a FindKind and searches on txtFind. The advanced mode builds a full SQL
''' statement from four text boxes and sends it as the search text. SuperFindFlag switches between
''' the two modes and sets the form height to 365 or 490. BindFlag stays False until the first
''' search, so showing the form again only re-queries once a search has set SelectKind and FindText.
''' </summary>
Public Class frmBookSelect
    Public BorrowBookID As String '实现信息之间传递的值
    ''' <summary>
    ''' BorrowNum保留书目在数据表中的顺序号，用于图书借阅时能够确定书目在DataTable中的位置
    ''' </summary>
    ''' <remarks></remarks>
    Public BorrowNum As Integer '实现信息之间传递的值

    ''' <summary>
    ''' Holds the kind from the last search, so BindData can repeat that search on a refresh.
    ''' </summary>
    Dim SelectKind As FindKind
    ''' <summary>
    ''' Holds the plain search text in simple mode, or the whole SELECT statement in advanced mode.
    ''' </summary>
    Dim FindText As String
    Dim BindFlag As Boolean  '确定是否使用BindData函数
    Dim SuperFindFlag As Boolean = False  '当用户是高级查找时为真，其它情况为假
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub frmBookSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindFlag = False
        btnBorrow.Enabled = False

        ' The advanced fields only show at the taller height of 490; at 365 they are cut off.
        If Not SuperFindFlag Then
            Me.Height = 365
        Else
            Me.Height = 490
        End If

    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If SuperFindFlag Then
            ' Clears the grid before the check below, so an empty criteria set also leaves no old
            ' results on screen.
            dgviewBook.DataSource = Nothing
            SelectKind = FindKind.BookSuper
            If txtAuthor.Text.Trim = "" And txtID.Text.Trim = "" And txtISBN.Text.Trim = "" And txtName.Text.Trim = "" Then
                MsgBox("您未输入任何查询条件无法进行查询，请输入查询条件", MsgBoxStyle.Exclamation, "错误")
                txtName.Focus()
                Exit Sub
            End If
            ' Each field is matched as a substring with LIKE '%…%', and single quotes are doubled.
            ' A blank field becomes '%%', which places no limit on that column beyond a non-null
            ' value.
            FindText = "select  [bookid] as 书目ID,[bookname] as 书目名称,[ISBN] as ISBN号,[price] as 单价,[author] as 作者,[time] as 出版年份,[remark] as 备注,[station] as 状态一,[station1] as 状态二 from tbBook where [author] like '%" & txtAuthor.Text.Trim.Replace("'", "''") & "%' and [bookname] like '%" & txtName.Text.Trim.Replace("'", "''") & "%' and [ISBN] like '%" & txtISBN.Text.Trim.Replace("'", "''") & "%' and [bookid] like '%" & txtID.Text.Trim().Replace("'", "''") & "%'"
        Else
            FindText = txtFind.Text.Trim
            ' "所有书目" needs no text, so it is the only choice that may search with an empty box.
            If FindText = "" And Not (comboxFind.Text.Trim = "所有书目") Then
                MsgBox("请输入你要查询的条件", MsgBoxStyle.Information, "消息")
                Exit Sub
            End If
            ' Combo text that matches no case leaves SelectKind as it was from the previous
            ' search.
            Select Case comboxFind.Text.Trim
                Case "书目名称"
                    SelectKind = FindKind.BookName
                Case "图书ISBN"
                    SelectKind = FindKind.BookISBN
                Case "图书作者"
                    SelectKind = FindKind.BookAuthor
                Case "书目ID"
                    SelectKind = FindKind.BookId
                Case "所有书目"
                    SelectKind = FindKind.All
            End Select
        End If
        BindFlag = True
        BindData()
    End Sub
    Public Sub BindData()    '这个是窗口用于查找的函数  
        Dim book As DataTable = ConnStr_Start.Book.SelectBook(SelectKind, FindText)

        ' On an empty result the grid keeps its earlier rows, but borrowing is disabled.
        If book.Rows.Count > 0 Then
            btnBorrow.Enabled = True
            dgviewBook.DataSource = book
        Else
            MsgBox("没有相关信息，查找失败", MsgBoxStyle.Information, "信息")
            btnBorrow.Enabled = False
        End If
    End Sub

    Private Sub btnBorrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrow.Click

        ' A selected whole row comes first. Otherwise the first selected cell gives the row; for
        ' example, clicking a cell in row 3 gives BorrowNum = 3.
        If dgviewBook.SelectedRows.Count > 0 Then
            BorrowNum = dgviewBook.SelectedRows(0).Index
        Else
            If dgviewBook.SelectedCells.Count > 0 Then
                BorrowNum = dgviewBook.SelectedCells(0).RowIndex
            Else
                MsgBox("请选择你要借阅的书目！", MsgBoxStyle.Exclamation, "信息框")
                Exit Sub
            End If
        End If
        Me.Visible = False   '当用户选择借阅后隐藏掉窗口
        ' The cell is read by the column name 书目ID, so the result table must have a column with
        ' that alias.
        BorrowBookID = dgviewBook.Rows(BorrowNum).Cells("书目ID").Value()

        With frmBookBorrow
            .MdiParent = Me.MdiParent
            .Show()
        End With
        ' Hiding the form does not refresh it; the VisibleChanged handler re-runs BindData when
        ' the form is shown again.
        BindFlag = True   '让窗口重新返回时自动刷新
    End Sub

    Private Sub frmBookSelect_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible And BindFlag Then
            BindData()
        End If
    End Sub

    Private Sub btnSuperFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuperFind.Click
        ' The caption is set here first, and the Else branch sets it back when leaving advanced
        ' mode.
        btnSuperFind.Text = "普通查找"
        If Not SuperFindFlag Then   '当用户点击高级查找时执行
            txtName.Text = ""
            txtAuthor.Text = ""
            txtID.Text = ""
            txtISBN.Text = ""
            comboxFind.Enabled = False
            txtFind.Enabled = False
            SuperFindFlag = True
            Me.Height = 490


        Else
            comboxFind.Enabled = True
            txtFind.Enabled = True
            btnSuperFind.Text = "高级查找"
            SuperFindFlag = False
            Me.Height = 365
        End If

    End Sub
End Class
