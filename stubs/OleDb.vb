' Stand-in for the Jet OLE DB provider, which Mono does not have: the members the program calls,
' handing the work on to SQLite through Mono.Data.Sqlite. The file named by "Data Source=" is
' opened as a SQLite database; parameters bind by position; the Jet SQL that SQLite reads
' otherwise is translated.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        VarChar = 200
    End Enum

    Public Class OleDbConnection
        Implements IDisposable

        Public ConnectionString As String
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim path As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            path = path.Trim.Replace("\", IO.Path.DirectorySeparatorChar)
            ' Opening again replaces Inner with a new connection and leaves the old one open,
            ' where the library's OleDbConnection throws InvalidOperationException on an open
            ' connection.
            Inner = New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            ' Before Open, Inner is Nothing and this throws NullReferenceException, where the
            ' library's OleDbConnection throws InvalidOperationException.
            Return New OleDbTransaction(Inner.BeginTransaction())
        End Function

        Public Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Inner IsNot Nothing Then Inner.Dispose()
            Inner = Nothing
        End Sub

        ' Jet's SQL where SQLite differs: "delete * from", a column qualified by its table in an
        ' UPDATE's SET, and the catalogue MSysObjects (type 1 = user tables).
        Friend Shared Function Translate(ByVal sql As String) As String
            sql = Regex.Replace(sql, "^\s*delete\s+\*\s+from\b", "delete from", RegexOptions.IgnoreCase)
            Dim upd As Match = Regex.Match(sql, "^\s*update\s+(\w+)\s+set\b", RegexOptions.IgnoreCase)
            If upd.Success Then
                sql = Regex.Replace(sql, "(?<=[\s,])" & upd.Groups(1).Value & "\.(?=\w+\s*=)", "", RegexOptions.IgnoreCase)
            End If
            Return Regex.Replace(sql, "\bfrom\s+msysobjects\b", "from (select name, 1 as type from sqlite_master where type='table' and name not like 'sqlite_%') as MSysObjects", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class OleDbTransaction
        Friend Inner As SqliteTransaction

        Friend Sub New(ByVal inner As SqliteTransaction)
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(name, value)
            MyBase.Add(p)
            Return p
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            ' The type is ignored and the parameter starts as Nothing, where the library's
            ' parameter keeps its OleDbType.
            Return Add(name, CObj(Nothing))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(name, value)
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As OleDbParameter
            Get
                For Each p As OleDbParameter In Me
                    If String.Equals(p.ParameterName, name, StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Throw New IndexOutOfRangeException(name)
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public CommandText As String
        Public Connection As OleDbConnection
        Public Transaction As OleDbTransaction
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.CommandText = commandText
            Me.Connection = connection
            Me.Transaction = transaction
        End Sub

        ' Each placeholder outside a quoted string, ? or @name, takes the next parameter in order.
        Friend Shared Function Prepare(ByVal sql As String, ByVal parameters As OleDbParameterCollection, ByVal connection As OleDbConnection) As SqliteCommand
            Dim cmd As New SqliteCommand("", connection.Inner)
            Dim n As Integer = 0
            Dim parts As String() = Regex.Split(OleDbConnection.Translate(sql), "('(?:[^']|'')*')")
            For i As Integer = 0 To parts.Length - 1 Step 2
                ' Jet has no -- comment: "moneys--5" (a negative amount taken away) adds 5.
                parts(i) = parts(i).Replace("--", "- -")
                parts(i) = Regex.Replace(parts(i), "\?|@\w+", Function(m As Match)
                                                                 Dim v As Object = parameters(n).Value
                                                                 n += 1
                                                                 ' A Value of Nothing binds as NULL here, where the
                                                                 ' library's OleDbCommand fails with a parameter that
                                                                 ' has no default value.
                                                                 cmd.Parameters.Add(New SqliteParameter("@p" & n, If(v, DBNull.Value)))
                                                                 Return "@p" & n
                                                             End Function)
            Next
            cmd.CommandText = String.Join("", parts)
            Return cmd
        End Function

        Private Function Command() As SqliteCommand
            Dim cmd As SqliteCommand = Prepare(CommandText, Parameters, Connection)
            ' A command run without its Transaction while one is pending on the connection still
            ' runs inside it, where the library's OleDbCommand throws InvalidOperationException.
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Inner
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Command().ExecuteScalar()
        End Function

        Public Function ExecuteReader() As Common.DbDataReader
            Return Command().ExecuteReader()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
            Inner = New SqliteDataAdapter(OleDbConnection.Translate(selectCommandText), connection.Inner)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
