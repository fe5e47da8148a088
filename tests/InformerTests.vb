Imports MySql.Data.MySqlClient
Imports Информер_DALNERA
Imports Xunit

' Runs against the database that tests/run makes from src/schema.sql.
Public Class InformerTests
    Implements IDisposable

    ''' <summary>
    ''' The default settings instance is the one Form1 reads through My.Settings, so the values set
    ''' in the constructor reach the form.
    ''' </summary>
    Private ReadOnly Settings As Информер_DALNERA.My.MySettings = Информер_DALNERA.My.MySettings.Default
    Private ReadOnly Forms As Информер_DALNERA.My.MyProject.MyForms = Информер_DALNERA.My.MyProject.Forms

    ''' <summary>
    ''' xUnit creates a new instance for each fact, so every test starts from these settings and
    ''' empty tables.
    ''' </summary>
    Public Sub New()
        Settings.server = "localhost"
        Settings.user = "informer"
        Settings.password = "informer"
        Settings.db = "DALNERA_TEST"
        Settings.suser = "anna"
        Settings.spassword = "secret"
        For Each table As String In {"USERS", "SOTRUDNIKI", "ZADACHI", "ZADACHI_USERS_KNOW"}
            Execute("DELETE FROM " & table)
        Next
    End Sub

    ''' <summary>
    ''' Setting a default form to Nothing disposes it, so the next access to Forms creates a new
    ''' form whose Load runs again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.show_zadacha = Nothing
    End Sub

    Private Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using conn As MySqlConnection = Valbenia.return_connection()
            conn.Open()
            Dim command As New MySqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            command.ExecuteNonQuery()
            Return CInt(command.LastInsertedId)
        End Using
    End Function

    Private Function TrayColour() As Integer
        ' The pixel at (8, 8) of the tray icon tells the red and blue icon states apart.
        Return Forms.Form1.NotifyIcon1.Icon.ToBitmap().GetPixel(8, 8).ToArgb()
    End Function

    <Fact>
    Public Sub Form1_LogsTheSiteUserInAndStartsPolling()
        Dim id As Integer = Execute("INSERT INTO USERS (LOGIN, PASSWORD) VALUES (@p0, @p1)", "anna", "secret")
        ' Show raises Load, which logs in with the anna/secret settings.
        Forms.Form1.Show()
        Assert.Equal(id, Valbenia.user_id)
        Assert.True(Forms.Form1.Timer1.Enabled)

        ' Dropping the form makes the next Show build a new Form1 that logs in with the wrong
        ' password, and its timer is expected to stay off.
        Forms.Form1 = Nothing
        Settings.spassword = "wrong"
        Forms.Form1.Show()
        Assert.False(Forms.Form1.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Proverka_ShowsUnseenTasksOfTheUsersEmployeeOnly()
        Dim user As Integer = Execute("INSERT INTO USERS (LOGIN, PASSWORD) VALUES (@p0, @p1)", "anna", "secret")
        ' This employee belongs to a different user id, so its task must not open the popup.
        Dim other As Integer = Execute("INSERT INTO SOTRUDNIKI (ID_USER) VALUES (@p0)", user + 1)
        Execute("INSERT INTO ZADACHI (ID_SOTRUDNIK) VALUES (@p0)", other)
        Dim sotrudnik As Integer = Execute("INSERT INTO SOTRUDNIKI (ID_USER) VALUES (@p0)", user)
        Valbenia.user_id = user
        Valbenia.proverka()
        Assert.False(Forms.show_zadacha.Visible)

        Dim task As Integer = Execute("INSERT INTO ZADACHI (ID_SOTRUDNIK) VALUES (@p0)", sotrudnik)
        Valbenia.proverka()
        Assert.True(Forms.show_zadacha.Visible)
        Assert.Equal(task, Valbenia.id_show)
        Assert.Equal(System.Drawing.Color.Red.ToArgb(), TrayColour())

        ' After the user is recorded as knowing the task, the next poll should turn the tray icon
        ' blue.
        Execute("INSERT INTO ZADACHI_USERS_KNOW (ID_USER, ID_ZADACHI) VALUES (@p0, @p1)", user, task)
        Valbenia.proverka()
        Assert.Equal(System.Drawing.Color.Blue.ToArgb(), TrayColour())
    End Sub

    <Fact>
    Public Sub Connect_mysql_UsesThePort()
        Using conn As MySqlConnection = Valbenia.connect_mysql(Settings.server, Settings.user, Settings.password, CInt(Settings.port), Settings.db)
            conn.Open()
        End Using
        ' Port 1 has no MySQL server listening, so Open fails, which shows that connect_mysql uses
        ' its port argument.
        Using conn As MySqlConnection = Valbenia.connect_mysql(Settings.server, Settings.user, Settings.password, 1, Settings.db)
            Assert.ThrowsAny(Of Exception)(Sub() conn.Open())
        End Using
    End Sub
End Class
