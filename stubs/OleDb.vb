' Stand-in for System.Data.OleDb and the Jet 4.0 provider, which Mono does not have. Only the
' members the program calls, handing on to SQLite (Mono.Data.Sqlite): the connection opens the file
' named by "Data Source" in the Jet connection string, "?" placeholders bind by position, and LIKE
' follows Jet's patterns (%, _ and [...] character lists).
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

''' <summary>
''' Puts a SQLite connection, command and reader behind the OleDb member names the program calls.
''' Loading the connection class registers the LIKE function. Each command copies its parameter
''' values, in order, onto a new SqliteCommand over that connection. The reader passes reads and
''' field access straight through.
''' </summary>
Public Enum OleDbType
    VarChar = 200
    LongVarChar = 201
End Enum

Public Class OleDbConnection
    Implements IDisposable

    Private mcnSqlite As SqliteConnection
    Public Property ConnectionString As String

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(JetLike))
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            If mcnSqlite Is Nothing Then Return ConnectionState.Closed
            Return mcnSqlite.State
        End Get
    End Property

    Friend ReadOnly Property Sqlite As SqliteConnection
        Get
            Return mcnSqlite
        End Get
    End Property

    Public Sub Open()
        Dim strFile As String = Nothing
        For Each strPart As String In ConnectionString.Split(";"c)
            Dim intEq As Integer = strPart.IndexOf("="c)
            ' Only the Data Source key is read. Provider and every other key are ignored, whereas
            ' the real connection loads the provider the string names.
            If intEq > 0 AndAlso strPart.Substring(0, intEq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                strFile = strPart.Substring(intEq + 1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
            End If
        Next
        If strFile Is Nothing OrElse Not File.Exists(strFile) Then
            Throw New OleDbException("Could not find file '" & strFile & "'.")
        End If
        mcnSqlite = New SqliteConnection("Data Source=" & strFile & ";FailIfMissing=True")
        mcnSqlite.Open()
    End Sub

    Public Sub Close()
        If mcnSqlite IsNot Nothing Then mcnSqlite.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If mcnSqlite IsNot Nothing Then mcnSqlite.Dispose()
        mcnSqlite = Nothing
    End Sub
End Class

Public Class OleDbException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class OleDbCommand
    Implements IDisposable

    Public Property CommandType As CommandType
    Public Property CommandText As String
    Public Property Connection As OleDbConnection
    Public ReadOnly Property Parameters As New OleDbParameterCollection

    Private Function Prepare() As SqliteCommand
        Dim cmd As New SqliteCommand(CommandText, Connection.Sqlite)
        For Each prm As OleDbParameter In Parameters
            cmd.Parameters.Add(New SqliteParameter With {.Value = prm.Value})
        Next
        Return cmd
    End Function

    Public Function ExecuteReader() As OleDbDataReader
        Using cmd As SqliteCommand = Prepare()
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Using
    End Function

    Public Function ExecuteNonQuery() As Integer
        Using cmd As SqliteCommand = Prepare()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Parameters.Clear()
    End Sub
End Class

Public Class OleDbParameter
    Public Property ParameterName As String
    Public Property Value As Object
End Class

Public Class OleDbParameterCollection
    Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

    Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
        Dim prm As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
        Add(prm)
        Return prm
    End Function

    ''' <summary>
    ''' The type, size and source column are ignored and the value starts as DBNull. The real Add
    ''' keeps the type, size and source column on the new parameter.
    ''' </summary>
    Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, Optional ByVal size As Integer = 0, Optional ByVal sourceColumn As String = Nothing) As OleDbParameter
        Return AddWithValue(parameterName, DBNull.Value)
    End Function

    Default Public Overloads ReadOnly Property Item(ByVal parameterName As String) As OleDbParameter
        Get
            For Each prm As OleDbParameter In Me
                If prm.ParameterName = parameterName Then Return prm
            Next
            Throw New IndexOutOfRangeException("No parameter named " & parameterName & ".")
        End Get
    End Property
End Class

Public Class OleDbDataReader
    Private ReadOnly mrdSqlite As SqliteDataReader

    Friend Sub New(ByVal rdSqlite As SqliteDataReader)
        mrdSqlite = rdSqlite
    End Sub

    Public Function Read() As Boolean
        Return mrdSqlite.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return mrdSqlite(name)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
        Get
            Return mrdSqlite(ordinal)
        End Get
    End Property

    Public Sub Close()
        mrdSqlite.Close()
    End Sub
End Class

' Jet's LIKE: % any run, _ one character, [abc], [a-z] and [!abc] character lists, no case.
<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class JetLike
    Inherits SqliteFunction

    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(0) Is DBNull.Value OrElse args(1) Is DBNull.Value Then Return DBNull.Value
        Return If(Regex.IsMatch(CStr(args(1)), ToRegex(CStr(args(0))), RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1, 0)
    End Function

    Private Shared Function ToRegex(ByVal strPattern As String) As String
        Dim sb As New StringBuilder("^")
        Dim i As Integer = 0
        Do While i < strPattern.Length
            Dim c As Char = strPattern(i)
            Dim intClose As Integer = If(c = "["c, strPattern.IndexOf("]"c, i + 2), -1)
            If c = "%"c Then
                sb.Append(".*")
            ElseIf c = "_"c Then
                sb.Append(".")
            ElseIf intClose > 0 Then
                Dim strList As String = strPattern.Substring(i + 1, intClose - i - 1)
                sb.Append("[")
                If strList.Length > 1 AndAlso strList(0) = "!"c Then sb.Append("^") : strList = strList.Substring(1)
                For j As Integer = 0 To strList.Length - 1
                    If strList(j) = "-"c AndAlso j > 0 AndAlso j < strList.Length - 1 Then
                        sb.Append("-")
                    Else
                        sb.Append("\u" & AscW(strList(j)).ToString("X4"))
                    End If
                Next
                sb.Append("]")
                i = intClose
            Else
                sb.Append(Regex.Escape(c))
            End If
            i += 1
        Loop
        Return sb.Append("$").ToString()
    End Function
End Class

End Namespace
