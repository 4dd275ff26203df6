' Stand-in for the Access database engine (the ACE OLE DB provider is a Windows DLL).
' Compiled in only where the OS is not Windows. It keeps the System.Data.OleDb names and the
' members the program calls, and hands the work on to SQLite through Mono.Data.Sqlite:
' "?" binds by position whatever name a parameter is given, MONTH() and YEAR() are translated,
' a missing database file fails to open, and a decimal typed with a comma ("2,50") is stored as
' the number it stands for, as Access does.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb
    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(connectionString As String)
            Dim teile As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim datei As String = If(teile.ContainsKey("Data Source"), CStr(teile("Data Source")), "")
            ' WAL lets one form read while another writes.
            Sqlite = New SqliteConnection("Data Source=" & datei & ";FailIfMissing=True;Default Timeout=5;Journal Mode=Wal")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Werte As New List(Of Object)

        Public Function AddWithValue(parameterName As String, value As Object) As Object
            Werte.Add(value)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection)
            Me.sql = sql
            Me.connection = connection
        End Sub

        Friend Function Sqlite() As SqliteCommand
            Dim text = Regex.Replace(sql, "\b(MONTH|YEAR)\s*\(([^()]*)\)", AddressOf Datumsteil, RegexOptions.IgnoreCase)
            Dim cmd As New SqliteCommand(text, connection.Sqlite)
            For Each wert In Parameters.Werte
                ' A text that reads as a decimal with a comma is stored as that number.
                If TypeOf wert Is String AndAlso Regex.IsMatch(wert, "^-?\d+,\d+$") Then
                    wert = Double.Parse(wert, Globalization.CultureInfo.GetCultureInfo("de-AT"))
                End If
                cmd.Parameters.Add(New SqliteParameter With {.Value = wert})
            Next
            Return cmd
        End Function

        Private Shared Function Datumsteil(m As Match) As String
            Dim format = If(m.Groups(1).Value.ToUpper() = "MONTH", "%m", "%Y")
            Return "CAST(strftime('" & format & "', " & m.Groups(2).Value & ") AS INTEGER)"
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sqlite())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd = Sqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(cmd As SqliteCommand)
            Me.cmd = cmd
            reader = cmd.ExecuteReader()
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Sub Close()
            reader.Close()
            cmd.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(sql As String, connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Function Fill(dataSet As DataSet) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.Sqlite())
                Return adapter.Fill(dataSet)
            End Using
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.Sqlite())
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
