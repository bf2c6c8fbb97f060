'书目表tbBook的数据访问
Public Class DBBook
    '与高级查找相同的列和别名，frmBookSelect借阅时按别名“书目ID”取值
    Const SelectStr As String = "select [bookid] as 书目ID,[bookname] as 书目名称,[ISBN] as ISBN号,[price] as 单价,[author] as 作者,[time] as 出版年份,[remark] as 备注,[station] as 状态一,[station1] as 状态二 from tbBook"

    ''' <summary>
    ''' 查找书目：BookSuper时text为整条查询语句，All时返回所有书目，其它时返回相应字段包含text的书目
    ''' </summary>
    Public Function SelectBook(ByVal kind As FindKind, ByVal text As String) As DataTable
        ' BookSuper runs the caller's text as the whole query; All ignores text.
        Select Case kind
            Case FindKind.BookSuper
                Return RunSql(text)
            Case FindKind.All
                Return RunSql(SelectStr)
        End Select
        '依次对应FindKind的BookName、BookISBN、BookAuthor、BookId
        Dim Field() As String = {"bookname", "ISBN", "author", "bookid"}
        ' Field(kind) depends on the enum order, e.g. BookAuthor (2) gives "where [author] like
        ' '%' || @p0 || '%'"; text is bound as @p0, so quotes in it need no escaping.
        Return RunSql(SelectStr & " where [" & Field(kind) & "] like '%' || @p0 || '%'", text)
    End Function
End Class
