'查找书目的方式，BookName到BookId按字段模糊查找，All查找所有书目，BookSuper执行高级查找拼好的SQL
Public Enum FindKind
    ''' <summary>
    ''' The order of BookName through BookId matters: DBBook.SelectBook uses these values 0 to 3 as
    ''' indexes into its field-name array.
    ''' </summary>
    BookName
    BookISBN
    BookAuthor
    BookId
    All
    BookSuper
End Enum

'用户类型：Staff为工作人员，User为读者，与tbUser.kind的值一致
Public Enum OwnerKind
    Staff = 0
    User = 1
End Enum

'登录的用户
Public Class UserInfo
    Public UserID As String
End Class

Module ConnStr_Start
    ''' <summary>
    ''' Resolved against the application's base directory, so the database is found whatever the
    ''' working directory is.
    ''' </summary>
    Dim DBFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Library.db")
    '图书馆数据库Library.db（SQLite）的连接字符串
    Public ConnStr As String = "Data Source=" & DBFile
    Public Book As New DBBook
    Public UserKind As OwnerKind
    Public Staff As New UserInfo
    Public User As New UserInfo

    ''' <summary>
    ''' 程序入口：第一个命令行参数为用户ID，代替程序所没有的登录窗口
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        ' The schema script runs only when the file is missing; an existing database is used as it
        ' is.
        If Not IO.File.Exists(DBFile) Then CreateDB()
        Dim UserID As String = ""
        If args.Length > 0 Then UserID = args(0)
        ' Without an argument the ID is an empty string, which is looked up like any other ID.
        Dim tb As DataTable = RunSql("select kind from tbUser where userid=@p0", UserID)
        If tb.Rows.Count = 0 Then
            MsgBox("用户ID不存在，请在命令行给出正确的用户ID", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        ' Only one of Staff and User receives the ID, chosen by the stored kind.
        UserKind = tb.Rows(0)("kind")
        If UserKind = OwnerKind.Staff Then
            Staff.UserID = UserID
        Else
            User.UserID = UserID
        End If
        Application.Run(frmMain)
    End Sub

    '用程序旁的Library.sql建立ConnStr所指的数据库
    Public Sub CreateDB()
        RunSql(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Library.sql")))
    End Sub

    '执行SQL语句，values依次为参数@p0、@p1……的值，返回查询结果
    Public Function RunSql(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using conn As New SqliteConnection(ConnStr)
            Dim cmd As New SqliteCommand(sql, conn)
            ' Values bind by position, e.g. RunSql(sql, "U001", 1) sets @p0 to "U001" and @p1 to
            ' 1, even if the SQL uses only one of them.
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim tb As New DataTable
            Dim da As New SqliteDataAdapter(cmd)
            da.Fill(tb)
            Return tb
        End Using
    End Function
End Module
