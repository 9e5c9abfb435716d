' Stand-in for the OLE DB data provider (System.Data.OleDb): Mono does not implement it, and there is no
' Jet engine on this host. Each class hands its work on to SQLite through Mono.Data.Sqlite. The connection
' string stays as the program writes it: its Data Source names the SQLite file, and a missing file fails
' to open, as with Jet. Only the members that ADONETDC calls are here, and for the reader that
' ExecuteReader hands to its caller, Read, Item and Close. It is compiled into ADONETDataControl.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteConnection
        Private _ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal Value As String)
                _ConnectionString = Value
                ' SQLite would create a missing file; Jet fails to open it.
                Inner.ConnectionString = Value & ";FailIfMissing=True"
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteCommand
        Private _Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property Connection() As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal Value As OleDbConnection)
                _Connection = Value
                Inner.Connection = Value.Inner
            End Set
        End Property

        Public Property CommandText() As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal Value As String)
                Inner.CommandText = Value
            End Set
        End Property

        Public Property CommandType() As Global.System.Data.CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(ByVal Value As Global.System.Data.CommandType)
                Inner.CommandType = Value
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Function ExecuteReader(Optional ByVal behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader(behavior))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteDataAdapter
        Private _SelectCommand As OleDbCommand

        Public Property SelectCommand() As OleDbCommand
            Get
                Return _SelectCommand
            End Get
            Set(ByVal Value As OleDbCommand)
                _SelectCommand = Value
                Inner.SelectCommand = Value.Inner
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Implements IDisposable

        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New()
            Inner = New SqliteCommandBuilder
        End Sub

        ' Makes the INSERT, UPDATE and DELETE commands of the adapter from its SELECT.
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Sub RefreshSchema()
            Inner.RefreshSchema()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

End Namespace
