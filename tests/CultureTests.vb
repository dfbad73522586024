Imports System.Threading
Imports budilnik

Public Class CultureTests
    Inherits WindowTest

    ''' <summary>A form reads the texts of the UI culture it is constructed under; en-US the neutral ones.</summary>
    <Theory>
    <InlineData("cs-CZ", "Úkoly")>
    <InlineData("ru-RU", "Задания")>
    <InlineData("en-US", "Tasks")>
    Public Sub MainWindowShowsTheChosenLanguage(ByVal Culture As String, ByVal TasksTab As String)
        Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(Culture)
        Using Main As New frmTab
            Assert.Equal(TasksTab, Main.tbOrders.Text)
        End Using
    End Sub
End Class
