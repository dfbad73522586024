''' <summary>
''' A language picker form in which each picture or label click sets the UI culture to Czech,
''' English or Russian. The click records the choice as a one-digit code in lng.lng, opens a new
''' frmTab and closes this form. The Czech label handler sets only the thread culture, while every
''' other handler also calls My.Application.ChangeUICulture.
''' </summary>
Public Class frmLng
    Private Sub picCzech_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCzech.Click
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("cs-CZ")
        My.Application.ChangeUICulture("cs-CZ")
        ' OpenMode.Output creates or overwrites lng.lng in the current working directory, so the
        ' file holds only the latest code. File number 1 must not already be open elsewhere, or
        ' FileOpen throws.
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        Print(1, "1")
        FileClose(1)
        ' frmTab is created after the culture change, so the new form is built under the chosen
        ' culture.
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub

    Private Sub lblCzech_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCzech.Click
        ' Unlike picCzech_Click, this handler does not call ChangeUICulture.
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("cs-CZ")
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        Print(1, "1")
        FileClose(1)
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub

    Private Sub picEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEn.Click
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        My.Application.ChangeUICulture("en-US")
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        ' The code written for English is 2.
        Print(1, "2")
        FileClose(1)
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub

    Private Sub lblEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEn.Click
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        My.Application.ChangeUICulture("en-US")
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        Print(1, "2")
        FileClose(1)
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub

    Private Sub picRussian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRussian.Click
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru-RU")
        My.Application.ChangeUICulture("ru-RU")
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        ' The code written for Russian is 4.
        Print(1, "4")
        FileClose(1)
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub

    Private Sub lblRu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRu.Click
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru-RU")
        My.Application.ChangeUICulture("ru-RU")
        FileOpen(1, "lng.lng", OpenMode.Output, OpenAccess.Write)
        Print(1, "4")
        FileClose(1)
        Dim f As New frmTab
        f.Show()
        Me.Close()
    End Sub


End Class
