Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' What every test starts from: the windows of the test before closed, a fresh budilnik.mdb made
''' from the schema beside the runner (Application.StartupPath), and the UI culture. Under a
''' culture other than en-US, cs-CZ and ru-RU the program shows no information message box.
''' </summary>
Public Module Harness
    Public LastMessage As String
    Public ReadOnly Answered As New List(Of Form)

    Public Sub Fresh(Optional ByVal Culture As String = "de-DE")
        Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(Culture)
        budilnik.Module1.PlaySounds = False
        LastMessage = Nothing
        Dim Path As String = IO.Path.Combine(Application.StartupPath, "budilnik.mdb")
        IO.File.Delete(Path)
        Using CN As New SqliteConnection("Data Source=" & Path)
            CN.Open()
            Using Cmd As New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "budilnik.sql")), CN)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The first column of the first row of a query on budilnik.mdb.</summary>
    Public Function Scalar(ByVal SQL As String) As Object
        Using CN As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "budilnik.mdb"))
            CN.Open()
            Using Cmd As New SqliteCommand(SQL, CN)
                Return Cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Once a window of the named type is shown, Act runs on it from a timer, so that a modal
    ''' dialog or message box opened by the code under test is answered. A message box's text is
    ''' kept in LastMessage.
    ''' </summary>
    Public Sub WhenShown(ByVal TypeName As String, ByVal Act As Action(Of Form))
        Dim Poll As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Found As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = TypeName AndAlso F.Visible)
                                  If Found Is Nothing Then Exit Sub
                                  Poll.Stop()
                                  Answered.Add(Found)
                                  If TypeName = "MessageBoxForm" Then LastMessage = CStr(Found.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Found))
                                  Act(Found)
                              End Sub
        Poll.Start()
    End Sub

    Public Sub Answer(ByVal Result As DialogResult)
        WhenShown("MessageBoxForm", Sub(F) F.DialogResult = Result)
    End Sub

    ''' <summary>Raises a timer's Tick, as its interval does.</summary>
    Public Sub Tick(ByVal Timer As System.Windows.Forms.Timer)
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Timer, {EventArgs.Empty})
    End Sub

    ''' <summary>frmTab shown, as frmStart shows it, on a fresh database.</summary>
    Public Function ShowMain(Optional ByVal Culture As String = "de-DE") As budilnik.frmTab
        Fresh(Culture)
        Dim Main As New budilnik.frmTab
        Main.Show()
        Return Main
    End Function

    ''' <summary>Waits out the last seconds of a minute, so that a check of "this minute" sees the same one.</summary>
    Public Sub AwayFromMinuteEnd()
        If Now.Second >= 55 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
    End Sub

    Public Function OpenForms(ByVal TypeName As String) As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = TypeName).ToList()
    End Function
End Module

''' <summary>
''' Closes the windows a test leaves open, and the dialogs and message boxes it answered: a
''' dialog left to the finalizer would reach its disposed owner there.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Open As Form In Answered.Concat(Application.OpenForms.Cast(Of Form)).ToList()
            Open.Dispose()
        Next
        Answered.Clear()
    End Sub
End Class
