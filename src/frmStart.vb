''' <summary>
''' Reads a one-line language code from lng.lng in the working directory and sets the UI thread's
''' culture before any other form is built: 1 selects Czech, 2 US English and 4 Russian, while other
''' values keep the current culture. A read failure only closes file 1. It then creates frmTab,
''' shows and hides it, and closes itself.
''' </summary>
Public Class frmStart

    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim str As String = ""
            FileOpen(1, "lng.lng", OpenMode.Input)
            Input(1, str)
            FileClose(1)
            If str = "1" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("cs-CZ")
            End If
            If str = "2" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
            End If
            If str = "3" Then
            End If
            If str = "4" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru-RU")
            End If
        Catch
            FileClose(1)
        End Try
        Dim frm1 As New frmTab
        frm1.Show()
        frm1.Hide()
        Me.Close()
    End Sub
End Class
