'借阅表tbBorrow的数据访问
Module DBBorrow
    ''' <summary>
    ''' The inner joins leave out any loan whose user or book row is missing.
    ''' </summary>
    Const SelectStr As String = "select u.name,b.userid,b.bookid,k.bookname,k.ISBN,b.borrowtime from tbBorrow b join tbUser u on u.userid=b.userid join tbBook k on k.bookid=b.bookid"

    ''' <summary>
    ''' 查找在借图书：读者查自己的；工作人员UserID为"All"时查所有借阅，"AllUser"时查所有读者的借阅，其它时查自己的
    ''' </summary>
    Public Function SelectBookBorrow(ByVal UserID As String, ByVal flag As Integer) As DataTable
        Dim WhereStr As String = " where b.userid=@p0"
        ' Only staff get the "All" and "AllUser" filters; a reader passing either value is still
        ' filtered by userid.
        If flag = OwnerKind.Staff And UserID = "All" Then
            WhereStr = ""
        ElseIf flag = OwnerKind.Staff And UserID = "AllUser" Then
            WhereStr = " where u.kind=@p1"
        End If
        ' Both values are always bound; @p1 is referenced only by the "AllUser" filter.
        Return RunSql(SelectStr & WhereStr & " order by b.borrowtime", UserID, OwnerKind.User)
    End Function

    '借书：记录借阅并将书目状态置为借出，书目不在馆或用户不存在时抛出异常
    Public Sub BorrowBook(ByVal UserID As String, ByVal flag As Integer, ByVal BookID As String)
        If RunSql("select userid from tbUser where userid=@p0", UserID).Rows.Count = 0 Then
            Throw New Exception("用户ID " & UserID & " 不存在，无法借书")
        End If
        If RunSql("select bookid from tbBook where bookid=@p0 and station='在馆'", BookID).Rows.Count = 0 Then
            Throw New Exception("该书已借出，无法借阅")
        End If
        ' The timestamp format sorts as text in time order, which the borrowtime ordering in
        ' SelectBookBorrow relies on; @p1 serves both statements.
        RunSql("insert into tbBorrow (userid,bookid,borrowtime) values (@p0,@p1,@p2); update tbBook set station='借出' where bookid=@p1", UserID, BookID, Now.ToString("yyyy-MM-dd HH:mm:ss"))
    End Sub

    '还书：删除该用户对该书的借阅，删除了借阅时将书目状态置回在馆
    Public Sub ReturnBook(ByVal UserID As String, ByVal flag As Integer, ByVal BookID As String)
        ' changes() counts the rows removed by the delete, so the status goes back to 在馆 only if a
        ' loan was removed; a wrong user ID deletes nothing and the book stays lent.
        RunSql("delete from tbBorrow where userid=@p0 and bookid=@p1; update tbBook set station='在馆' where bookid=@p1 and changes()>0", UserID, BookID)
    End Sub
End Module
