Imports ADODB

Public Class DataLayerTests

    ''' <summary>
    ''' Jet's DATEDIFF as the minute checks write it: a time slot matches the current minute's
    ''' text and not the next minute's.
    ''' </summary>
    <Fact>
    Public Sub DateDiffMatchesTheCurrentMinuteOnly()
        Fresh()
        Dim CN As New Connection
        CN.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=x")
        Dim RS As New Recordset
        RS.Open("Applications", CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        RS.AddNew()
        RS.Fields("AppTime1").Value = Now.ToShortTimeString
        RS.Update()
        RS.Close()
        RS.Open("SELECT*FROM Applications WHERE DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0", CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Assert.False(RS.EOF)
        RS.Close()
        RS.Open("SELECT*FROM Applications WHERE DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString).AddMinutes(1) & "')=0", CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Assert.True(RS.EOF)
        RS.Close()
        CN.Close()
    End Sub
End Class
