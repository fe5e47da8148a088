Option Strict On
Option Explicit On

''' <summary>
''' Default instance opened and navigated by proverka through WebBrowser1.
''' </summary>
Public Class show_zadacha


End Class
