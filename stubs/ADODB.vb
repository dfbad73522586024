' Stand-in for ADO (ADODB) on Jet 4.0, which are Windows COM: the calls that budilnik makes do
' their work on SQLite through Mono.Data.Sqlite. budilnik.mdb is an SQLite file under Jet's name.
' Provider and database password in the connection string are not checked.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
    End Enum

    ''' <summary>Jet's DATEDIFF(interval, date1, date2), computed with Visual Basic's DateDiff.</summary>
    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class JetDateDiff
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return DateDiff(CStr(args(0)), Recordset.ToJetDate(args(1)), Recordset.ToJetDate(args(2)))
        End Function
    End Class

    Public Class Connection
        Friend Db As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetDateDiff))
        End Sub

        ''' <summary>
        ''' Opens the file named after "Data Source=", with backslashes read as "/". Like Jet it makes
        ''' no new database: a file that is not there fails.
        ''' </summary>
        Public Sub Open(ByVal ConnectionString As String)
            Dim Path As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Replace("\", "/")
            If Not IO.File.Exists(Path) Then Throw New IO.FileNotFoundException("Could not find file '" & Path & "'.", Path)
            Db = New SqliteConnection("Data Source=" & Path)
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub
    End Class

    ''' <summary>SQL with ? placeholders and the values that fill them, in order.</summary>
    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String = ""
        Public ReadOnly Parameters As New Parameters

        ''' <summary>
        ''' Only Value is kept: Name, Type, Direction and Size are ignored. ADO's CreateParameter
        ''' sets all of them on the new Parameter.
        ''' </summary>
        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As Integer = 0, Optional ByVal Direction As Integer = 1, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Value = Value}
        End Function
    End Class

    Public Class Parameter
        Public Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly Items As New List(Of Parameter)

        Public Sub Append(ByVal Item As Parameter)
            Items.Add(Item)
        End Sub
    End Class

    Public Class Recordset
        Private Conn As Connection
        Private Table As String
        Private Key As Integer
        Private Names As New List(Of String)
        Private Types As New List(Of String)
        Private Rows As New List(Of Object())
        Private Position As Integer
        Private Adding As Boolean
        Private Changed As New List(Of Integer)

        Public ReadOnly Fields As New Fields(Me)

        ''' <summary>
        ''' Source is SQL, a bare table name (the whole table) or a Command. The rows are read at
        ''' once; the table for Update and Delete is the bare name or the one after FROM.
        ''' </summary>
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenDynamic, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockOptimistic, Optional ByVal Options As Integer = -1)
            ' CursorType, LockType and Options are never read. Every Recordset here reads all its
            ' rows at once and can be changed, while in ADO these arguments choose the cursor and
            ' the locking.
            Dim SQL As String
            Dim Values As New List(Of Object)
            If TypeOf Source Is Command Then
                Conn = DirectCast(Source, Command).ActiveConnection
                SQL = DirectCast(Source, Command).CommandText
                For Each P As Parameter In DirectCast(Source, Command).Parameters.Items
                    Values.Add(P.Value)
                Next
            Else
                Conn = DirectCast(ActiveConnection, Connection)
                SQL = CStr(Source)
            End If
            If Conn Is Nothing OrElse Conn.Db Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            If Regex.IsMatch(SQL, "^\s*\w+\s*$") Then
                Table = SQL.Trim()
                SQL = "SELECT * FROM [" & Table & "]"
            Else
                Table = Regex.Match(SQL, "FROM\s+\[?(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            End If
            Using Cmd As SqliteCommand = NewCommand(SQL, Values), Reader As SqliteDataReader = Cmd.ExecuteReader()
                For I As Integer = 0 To Reader.FieldCount - 1
                    Names.Add(Reader.GetName(I))
                    Types.Add(UCase(Reader.GetDataTypeName(I)))
                Next
                While Reader.Read()
                    Dim Row(Names.Count - 1) As Object
                    For I As Integer = 0 To Names.Count - 1
                        If Reader.IsDBNull(I) Then
                            Row(I) = DBNull.Value
                        ElseIf Types(I) = "DATETIME" Then
                            Row(I) = ToJetDate(Reader.GetDouble(I))
                        Else
                            Row(I) = Reader.GetValue(I)
                        End If
                    Next
                    Rows.Add(Row)
                End While
            End Using
            Key = -1
            Using Cmd As SqliteCommand = NewCommand("PRAGMA table_info([" & Table & "])", New List(Of Object)), Reader As SqliteDataReader = Cmd.ExecuteReader()
                While Reader.Read()
                    If Convert.ToInt32(Reader("pk")) = 1 Then Key = IndexOf(CStr(Reader("name")))
                End While
            End Using
            Position = 0
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            ' There is no check here. ADO raises an error on MoveNext when EOF is already True,
            ' but this stub just moves Position further past the end, and EOF stays True.
            Position += 1
        End Sub

        Public Sub AddNew()
            Dim Row(Names.Count - 1) As Object
            For I As Integer = 0 To Row.Length - 1
                Row(I) = DBNull.Value
            Next
            Rows.Add(Row)
            Position = Rows.Count - 1
            Adding = True
            Changed.Clear()
        End Sub

        ''' <summary>Writes an AddNew row as an INSERT, or the changed fields by the primary key.</summary>
        Public Sub Update()
            If Changed.Count = 0 Then Exit Sub
            Dim Row() As Object = Current()
            Dim Values As New List(Of Object)
            Dim Columns As New List(Of String)
            For Each I As Integer In Changed
                Values.Add(Row(I))
                Columns.Add("[" & Names(I) & "]")
            Next
            If Adding Then
                NewCommand("INSERT INTO [" & Table & "] (" & String.Join(",", Columns) & ") VALUES (" & String.Join(",", Columns.ConvertAll(Function(C) "?")) & ")", Values).ExecuteNonQuery()
                If Key >= 0 Then Row(Key) = NewCommand("SELECT last_insert_rowid()", New List(Of Object)).ExecuteScalar()
            Else
                Values.Add(Row(Key))
                NewCommand("UPDATE [" & Table & "] SET " & String.Join("=?,", Columns) & "=? WHERE [" & Names(Key) & "]=?", Values).ExecuteNonQuery()
            End If
            Adding = False
            Changed.Clear()
        End Sub

        ''' <summary>Removes the current row from its table at once.</summary>
        Public Sub Delete()
            NewCommand("DELETE FROM [" & Table & "] WHERE [" & Names(Key) & "]=?", New List(Of Object) From {Current()(Key)}).ExecuteNonQuery()
            Changed.Clear()
        End Sub

        Public Sub Close()
            Rows.Clear()
            Names.Clear()
            Types.Clear()
            Conn = Nothing
        End Sub

        Friend Function IndexOf(ByVal Name As String) As Integer
            Dim I As Integer = Names.FindIndex(Function(N) String.Equals(N, Name, StringComparison.OrdinalIgnoreCase))
            If I < 0 Then Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & Name)
            Return I
        End Function

        Friend Function GetValue(ByVal Index As Integer) As Object
            Return Current()(Index)
        End Function

        ''' <summary>
        ''' A Date/Time value becomes a Date through CDate and its OLE Automation form, as ADO's
        ''' conversion does: a time alone lands on 30 Dec 1899, and a value outside that form throws.
        ''' </summary>
        Friend Sub SetValue(ByVal Index As Integer, ByVal Value As Object)
            If Value Is Nothing OrElse IsDBNull(Value) Then
                Value = DBNull.Value
            ElseIf Types(Index) = "DATETIME" Then
                Value = DateTime.FromOADate(CDate(Value).ToOADate())
            ElseIf Types(Index) = "BOOLEAN" Then
                Value = CBool(Value)
            End If
            Current()(Index) = Value
            If Not Changed.Contains(Index) Then Changed.Add(Index)
        End Sub

        ''' <summary>A stored date (its OLE Automation number) or, like Jet, a date text in the current culture.</summary>
        Friend Shared Function ToJetDate(ByVal Value As Object) As Date
            If TypeOf Value Is String Then Return DateTime.FromOADate(CDate(Value).ToOADate())
            Return DateTime.FromOADate(Convert.ToDouble(Value))
        End Function

        Private Function Current() As Object()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return Rows(Position)
        End Function

        Private Function NewCommand(ByVal SQL As String, ByVal Values As List(Of Object)) As SqliteCommand
            Dim Cmd As New SqliteCommand(SQL, Conn.Db)
            For Each V As Object In Values
                If TypeOf V Is Date Then V = CDate(V).ToOADate()
                If TypeOf V Is Boolean Then V = If(CBool(V), 1, 0)
                Cmd.Parameters.Add(New SqliteParameter With {.Value = V})
            Next
            Return Cmd
        End Function
    End Class

    Public Class Fields
        Private ReadOnly Owner As Recordset

        Friend Sub New(ByVal Owner As Recordset)
            Me.Owner = Owner
        End Sub

        ''' <summary>
        ''' Fields can be looked up only by name here. ADO's Fields also accepts an ordinal
        ''' position.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Name As String) As Field
            Get
                Return New Field(Owner, Owner.IndexOf(Name))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly Owner As Recordset
        Private ReadOnly Index As Integer

        Friend Sub New(ByVal Owner As Recordset, ByVal Index As Integer)
            Me.Owner = Owner
            Me.Index = Index
        End Sub

        Public Property Value As Object
            Get
                Return Owner.GetValue(Index)
            End Get
            Set(ByVal Value As Object)
                Owner.SetValue(Index, Value)
            End Set
        End Property
    End Class
End Namespace
