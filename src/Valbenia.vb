Option Explicit On
Imports MySql.Data.MySqlClient
Public Class Valbenia
    ''' <summary>
    ''' Set by autorize from the ID of a matching USERS row, and read by proverka and
    ''' proverka_sostoyaniya. It stays 0 until a login matches.
    ''' </summary>
    Public Shared user_id As Integer
    ''' <summary>
    ''' Reset to False at the start of each proverka pass. Once any task in that pass is
    ''' unacknowledged, later acknowledged rows no longer restore the normal tray icon.
    ''' </summary>
    Public Shared Is_beep As Boolean
    ''' <summary>
    ''' Holds the ID of the last unacknowledged task found in the most recent pass.
    ''' </summary>
    Public Shared id_show As Integer
    Public Shared cloasedd As Boolean

    Public Shared Function connect_mysql(ByVal server As String, ByVal user As String, ByVal password As String, ByVal port As Integer, ByVal database As String) As MySqlConnection
        Dim connectionString As String = "server=" & server & ";port=" & port & ";charset=cp1251;" & _
                                         "User Id=" & user & ";password=" & password & ";" & _
                                         "Persist Security Info=True;" & _
                                         "database=" & database
        Return New MySqlConnection(connectionString)
    End Function
    ''' <summary>
    ''' Rereads the connection settings from My.Settings on every call and returns a new connection
    ''' that is not yet open.
    ''' </summary>
    Public Shared Function return_connection() As MySqlConnection
        Return connect_mysql(My.Settings.server, My.Settings.user, My.Settings.password, My.Settings.port, My.Settings.db)
    End Function
    ''' <summary>
    ''' Uses a fresh connection per query and loads only the first result set. On any failure it
    ''' shows a message box and returns Nothing, so a caller looping over the result raises an
    ''' exception that its own Catch absorbs.
    ''' </summary>
    Public Shared Function my_query(ByVal query As String) As DataTable


        Dim sqlTable As DataTable = New DataTable

        Dim conn As MySqlConnection = return_connection()
        Try
            conn.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try

        Try
            If conn.State = ConnectionState.Open Then

                Dim sqlCommand As MySqlCommand = New MySqlCommand(query, conn)
                sqlTable.Load(sqlCommand.ExecuteReader(CommandBehavior.SingleResult))
                conn.Close()
                Return sqlTable
            End If
        Catch ex As Exception
            conn.Close()
            MsgBox(ex.Message)
            Return Nothing
        End Try
        ' Reached only when Open succeeded without throwing but the state is not Open.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the ID of the first matching row. With no row, or if the query fails, execution
    ''' falls off the end and returns the Integer default, 0.
    ''' </summary>
    Public Shared Function get_sotrudnik_id(ByVal user_id As Integer) As Integer
        Dim query As String = "SELECT ID from SOTRUDNIKI where ID_USER ='" & user_id & "'"
        Try
            For Each row As DataRow In my_query(query).Rows
                Return row("ID")
            Next
        Catch ex As Exception

        End Try

    End Function

    Public Shared Function proverka_sostoyaniya(ByVal ID As Integer) As Boolean
        ' Uses the shared user_id, not a parameter. A task counts as acknowledged if at least one
        ' row exists.
        Dim query As String = "Select * from ZADACHI_USERS_KNOW where ID_USER ='" & user_id & "' and ID_ZADACHI = '" & ID & "'"
        Dim status As Boolean = False
        Try
            For Each row As DataRow In my_query(query).Rows
                status = True
            Next
        Catch ex As Exception

        End Try
        Return status
    End Function
    Public Shared Sub proverka()
        Try
            Dim query As String = "SELECT ID FROM ZADACHI WHERE ID_SOTRUDNIK ='" & get_sotrudnik_id(user_id) & "'"
            Dim mydata As DataTable = my_query(query)
            Is_beep = False
            ' For example, tasks 7 (acknowledged) then 5 (not): 7 sets favicon, then 5 sets
            ' message. In the order 5 then 7, the icon stays message.
            For Each row As DataRow In mydata.Rows
                If proverka_sostoyaniya(row("ID")) = False Then
                    Beep()
                    Beep()
                    Beep()
                    Is_beep = True
                    id_show = row("ID")
                    show_zadacha.Show()
                    ' Every unacknowledged row renavigates the same default form, so the last such
                    ' task is the one left displayed.
                    show_zadacha.WebBrowser1.Url = New System.Uri("http://tasks.example/index.php?a=902&ad=autorize&ID=" & row("ID").ToString & "&login=" & System.Uri.EscapeDataString(My.Settings.suser) & "&password=" & System.Uri.EscapeDataString(My.Settings.spassword))

                    Form1.NotifyIcon1.Icon = My.Resources.message
                ElseIf Not Is_beep Then
                    Form1.NotifyIcon1.Icon = My.Resources.favicon
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each matching row sets user_id and enables Form1.Timer1. With no match, both stay as they
    ''' were.
    ''' </summary>
    Public Shared Sub autorize(ByVal login As String, ByVal password As String)
        Dim query As String = "SELECT * FROM USERS where LOGIN ='" & MySqlHelper.EscapeString(login) & "' and PASSWORD ='" & MySqlHelper.EscapeString(password) & "'"
        Try
            For Each row As DataRow In my_query(query).Rows
                user_id = row("ID")
                Form1.Timer1.Enabled = True
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
