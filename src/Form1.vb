Option Strict On
Option Explicit On

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Signs in with the site account from the suser and spassword settings, not the database
        ' login settings.
        Valbenia.autorize(My.Settings.suser, My.Settings.spassword)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick polls for tasks.
        Valbenia.proverka()
    End Sub
End Class
