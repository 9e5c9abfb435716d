Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Each test works on a fresh copy of the students database, made from the shipped SQL in a working
''' folder of its own, which the program's relative Data Source then names.
''' </summary>
Friend Module TestDb
    Friend Const Conn As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=ΜΑΘΗΤΕΣ.MDB"
    Friend Const Students As String = "Select * from ΜΑΘΗΤΕΣ order by ΕΠΩΝΥΜΟ,ΟΝΟΜΑ"

    Friend Sub FreshCopy()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Scalar(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ΜΑΘΗΤΕΣ.sql")))
    End Sub

    ''' <summary>Shows one of the program's forms over a fresh copy of the database, as frmMain opens it.</summary>
    Friend Function Shown(Of T As {Form, New})() As T
        FreshCopy()
        Dim form As New T
        form.Show()
        Return form
    End Function

    Friend Function Find(Of T As Control)(ByVal form As Control, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Reads the file itself, past the control.</summary>
    Friend Function Scalar(ByVal sql As String, Optional ByVal value As Object = Nothing) As Object
        Using connection As New SqliteConnection("Data Source=ΜΑΘΗΤΕΣ.MDB"), command As New SqliteCommand(sql, connection)
            command.Parameters.AddWithValue("@v", value)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function
End Module

''' <summary>An ADONETDC on a shown form, as frmKartela and frmDatagrid host it.</summary>
Friend Class HostedControl
    Implements IDisposable

    Public ReadOnly Host As New Form
    Public ReadOnly Data As New ADONET_Data_Control.ADONETDC

    Public Sub New()
        FreshCopy()
        Host.Controls.Add(Data)
        Host.Show()
    End Sub

    Public Function Open() As ADONET_Data_Control.ADONETDC
        Assert.True(Data.Open(Conn, Students, CommandType.Text))
        Return Data
    End Function

    Public Property Current(ByVal field As String) As Object
        Get
            Return Data.objDataView(Data.RsPosition)(field)
        End Get
        Set(ByVal value As Object)
            Data.objDataView(Data.RsPosition)(field) = value
        End Set
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Data.Close()
        Host.Dispose()
    End Sub
End Class
