Module Database
    ' The SELECT that frmMember pages through; every handler sets it before it counts and fills.
    Public SQL As String
    Public Conn As MySql.Data.MySqlClient.MySqlConnection

    ''' <summary>
    ''' Opens Conn on the connection string "MemberCard" in App.config; a non-empty strDatabase
    ''' names the database to use in place of the configured one.
    ''' </summary>
    Public Sub InitDB(ByVal strDatabase As String)
        Conn = New MySql.Data.MySqlClient.MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("MemberCard").ConnectionString)
        Conn.Open()
        If strDatabase <> "" Then Conn.ChangeDatabase(strDatabase)
    End Sub

    Public Sub CloseDB()
        If Conn IsNot Nothing Then Conn.Close()
    End Sub

    ''' <summary>
    ''' How many rows the given SELECT returns; 0 after a database error.
    ''' </summary>
    Public Function getTotalRec(ByVal iSQL As String) As Integer
        Try
            InitDB("")
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT COUNT(*) FROM (" & iSQL & ") AS rec", Conn)
            Return CInt(cmd.ExecuteScalar())
        Catch myException As MySql.Data.MySqlClient.MySqlException
            MsgBox("There was an error reading from the database: " & myException.Message)
        Finally
            CloseDB()
        End Try
        Return 0
    End Function
End Module
