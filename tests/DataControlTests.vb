Imports ADONET_Data_Control

' The students in the order Open reads them (surname, first name):
' 0 Αντωνίου Μαρία 1982, 1 Δημητρίου Σοφία 1990, 2 Ζαχαρίου (other fields empty),
' 3 Κωνσταντίνου Ελένη 1978, 4 Παπαδόπουλος Γιώργος 1975, 5 Παπαδόπουλος Νίκος 1985.
Public Class DataControlTests

    <Fact>
    Public Sub NavigatesAndOnMovingCanVetoAMove()
        ' Positions count from 0, so RsMoveLast reaches 5 of six rows, and RsGotoRecord returns
        ' True on a valid index.
        Using h As New HostedControl
            Dim dc = h.Open()
            Assert.Equal("Αντωνίου", h.Current("ΕΠΩΝΥΜΟ"))
            dc.RsMoveNext()
            Assert.Equal(1, dc.RsPosition)
            dc.RsMoveLast()
            Assert.Equal(5, dc.RsPosition)
            dc.RsMovePrevious()
            Assert.Equal(4, dc.RsPosition)
            dc.RsMoveFirst()
            Assert.Equal(0, dc.RsPosition)
            Assert.True(dc.RsGotoRecord(3))
            Assert.Equal("Κωνσταντίνου", h.Current("ΕΠΩΝΥΜΟ"))

            ' The handler sets its ByRef cancel only for NextRec. The next move is vetoed and the
            ' position stays at 3, while a move back still reaches 2.
            AddHandler dc.OnMoving, Sub(direction As ADONETDC.MovingDirectionEnum, ByRef cancel As Boolean) cancel = (direction = ADONETDC.MovingDirectionEnum.NextRec)
            dc.RsMoveNext()
            Assert.Equal(3, dc.RsPosition)
            dc.RsMovePrevious()
            Assert.Equal(2, dc.RsPosition)
        End Using
    End Sub

    <Fact>
    Public Sub FindsByStartOfTextWithOrWithoutCaseAndByOtherTypes()
        Using h As New HostedControl
            Dim dc = h.Open()
            ' RsFind matches the start of the text, and by default it matches case. "Κων" finds
            ' index 3, while "παπ" fails and leaves the position where it was.
            Assert.True(dc.RsFind("ΕΠΩΝΥΜΟ", "Κων"))
            Assert.Equal(3, dc.RsPosition)
            Assert.False(dc.RsFind("ΕΠΩΝΥΜΟ", "παπ"))
            Assert.Equal(3, dc.RsPosition)
            dc.MatchCaseForString = False
            ' With case ignored, every field/value pair must match on one row. Index 4 shares the
            ' surname but its first name does not start with ν, so index 5 is found.
            Assert.True(dc.RsFind("ΕΠΩΝΥΜΟ", "παπ", "ΟΝΟΜΑ", "ν"))
            Assert.Equal(5, dc.RsPosition)
            ' A numeric field is matched by value. A search that finds nothing returns False and
            ' keeps position 1.
            Assert.True(dc.RsFind("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ", 1990))
            Assert.Equal(1, dc.RsPosition)
            Assert.False(dc.RsFind("ΕΠΩΝΥΜΟ", "Ω"))
            Assert.Equal(1, dc.RsPosition)
        End Using
    End Sub

    <Fact>
    Public Sub SortsByTheGivenFields()
        Using h As New HostedControl
            Dim dc = h.Open()
            ' RsSort takes one "field direction" text per key, and SortText joins them with commas
            ' and no spaces. Descending surname puts the shared surname first and the
            ' alphabetically first surname last.
            Assert.True(dc.RsSort("ΕΠΩΝΥΜΟ DESC", "ΟΝΟΜΑ ASC"))
            Assert.Equal("ΕΠΩΝΥΜΟ DESC,ΟΝΟΜΑ ASC", dc.SortText)
            dc.RsMoveFirst()
            Assert.Equal("Γιώργος", h.Current("ΟΝΟΜΑ"))
            dc.RsMoveLast()
            Assert.Equal("Αντωνίου", h.Current("ΕΠΩΝΥΜΟ"))
        End Using
    End Sub

    <Fact>
    Public Sub FiltersAndKeepsTheLastAcceptedFilterText()
        Using h As New HostedControl
            Dim dc = h.Open()
            Dim errors As Integer
            AddHandler dc.OnDataError, Sub() errors += 1
            Assert.True(dc.RsFilter("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ<1980"))
            Assert.Equal(2, dc.RsCount)
            ' A filter the view cannot parse returns False and raises OnDataError once, and
            ' FilterText keeps the last accepted filter. An empty filter shows all six rows again.
            Assert.False(dc.RsFilter("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ<<"))
            Assert.Equal(1, errors)
            Assert.Equal("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ<1980", dc.FilterText)
            Assert.True(dc.RsFilter(""))
            Assert.Equal(6, dc.RsCount)
        End Using
    End Sub

    <Fact>
    Public Sub AddsAndSavesANewStudent()
        Using h As New HostedControl
            Dim dc = h.Open()
            Assert.True(dc.RsAddNew())
            Assert.Equal(ADONETDC.EnumRsMode.AddNew, dc.RsMode)
            h.Current("ΕΠΩΝΥΜΟ") = "Βασιλείου"
            h.Current("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ") = 1988
            dc.RsUpdate()
            Assert.Equal(1L, Scalar("select count(*) from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v", "Βασιλείου"))
            ' RefreshAfterInsert reloads the rows, so the new one carries its number from the file.
            Assert.False(dc.HasChanges)
            Assert.True(dc.RsFind("ΕΠΩΝΥΜΟ", "Βασιλείου"))
            ' ID is compared as a Long, the type the SQLite provider gives integer columns, as are
            ' the counts from Scalar.
            Assert.Equal(7L, h.Current("ID"))
        End Using
    End Sub

    <Fact>
    Public Sub SavesAnEditWhenMoving()
        Using h As New HostedControl
            Dim dc = h.Open()
            h.Current("ΟΝΟΜΑ") = "Μαρίνα"
            dc.RsMoveNext()
            Assert.Equal("Μαρίνα", Scalar("select ΟΝΟΜΑ from ΜΑΘΗΤΕΣ where ID = @v", 1))
            Assert.False(dc.HasChanges)
        End Using
    End Sub

    <Fact>
    Public Sub CancelsANewStudent()
        Using h As New HostedControl
            Dim dc = h.Open()
            dc.RsAddNew()
            ' RsAddNew adds the row to the count at once, and RsCancelUpdate takes it out without
            ' reaching the file.
            Assert.Equal(7, dc.RsCount)
            dc.RsCancelUpdate()
            Assert.Equal(6, dc.RsCount)
            Assert.False(dc.HasChanges)
            Assert.Equal(6L, Scalar("select count(*) from ΜΑΘΗΤΕΣ"))
        End Using
    End Sub

    <Fact>
    Public Sub DeletesTheCurrentStudentFromTheFile()
        Using h As New HostedControl
            Dim dc = h.Open()
            dc.RsGotoRecord(2)
            dc.RsDelete()
            Assert.Equal(5, dc.RsCount)
            Assert.Equal(0L, Scalar("select count(*) from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v", "Ζαχαρίου"))
        End Using
    End Sub

    <Fact>
    Public Sub FindsDuplicateValues()
        Using h As New HostedControl
            Dim dc = h.Open()
            ' RsFindDuplicates returns the repeated values as an Object array, and Nothing when no
            ' value repeats.
            Assert.Equal(New Object() {"Παπαδόπουλος"}, dc.RsFindDuplicates("ΕΠΩΝΥΜΟ"))
            Assert.Null(dc.RsFindDuplicates("ΟΝΟΜΑ"))
        End Using
    End Sub

    <Fact>
    Public Sub GetsTheMaximumValueOfAField()
        Using h As New HostedControl
            Dim dc = h.Open()
            Assert.Equal(1990L, dc.RsGetMaxValue("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ"))
            ' The maximum comes back as a Long, and a text field gives -1.
            Assert.Equal(-1L, dc.RsGetMaxValue("ΕΠΩΝΥΜΟ"))
        End Using
    End Sub

    <Fact>
    Public Sub ExecutesCommandsOnTheSharedConnectionAndOnTheirOwn()
        Using h As New HostedControl
            Dim dc = h.Open()
            ' Without Conn the commands run on the control's own connection; with Conn each gets
            ' one of its own. The delete removes the single row whose other fields are empty,
            ' which leaves five rows for the count and the update.
            Assert.Equal(6L, dc.ExecuteScalar("select count(*) from ΜΑΘΗΤΕΣ"))
            Assert.Equal(1, dc.ExecuteCommand("delete from ΜΑΘΗΤΕΣ where ΟΝΟΜΑ is null"))
            Assert.Equal(5L, dc.ExecuteScalar("select count(*) from ΜΑΘΗΤΕΣ", Conn))
            Assert.Equal(5, dc.ExecuteCommand("update ΜΑΘΗΤΕΣ set ΔΙΕΚΟΨΕ = ΔΙΕΚΟΨΕ", Conn))

            For Each reader In {dc.ExecuteReader("select ΕΠΩΝΥΜΟ from ΜΑΘΗΤΕΣ order by ID"), dc.ExecuteReader("select ΕΠΩΝΥΜΟ from ΜΑΘΗΤΕΣ order by ID", Conn)}
                Assert.True(reader.Read())
                Assert.Equal("Αντωνίου", reader("ΕΠΩΝΥΜΟ"))
                reader.Close()
            Next

            ' A reader on its own connection closes that connection with it, and so does a failed query.
            Dim file As String = IO.Path.GetFullPath("ΜΑΘΗΤΕΣ.MDB")
            ' Open handles to the file are counted before and after. A reader on its own
            ' connection must release it when closed, and a query on an unknown column returns
            ' Nothing yet still releases it.
            Dim held As Integer = TimesOpen(file)
            dc.ExecuteReader("select ΕΠΩΝΥΜΟ from ΜΑΘΗΤΕΣ", Conn).Close()
            Assert.Null(dc.ExecuteReader("select ΚΑΝΕΝΑ from ΜΑΘΗΤΕΣ", Conn))
            Assert.Equal(held, TimesOpen(file))
        End Using
    End Sub

    ''' <summary>
    ''' readlink writes the target path of a /proc/self/fd link as bytes and adds no terminator. It
    ''' returns the byte count, or -1 on failure.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As Integer) As Integer
    End Function

    ''' <summary>How many times this process holds the file open, read from /proc/self/fd.</summary>
    Private Shared Function TimesOpen(ByVal file As String) As Integer
        Dim buffer(4095) As Byte
        ' The buffer is reused for every link. Math.Max turns a failed readlink into an empty
        ' string, which matches no file.
        Return IO.Directory.GetFiles("/proc/self/fd").Count(Function(fd) Text.Encoding.UTF8.GetString(buffer, 0, Math.Max(0, readlink(fd, buffer, buffer.Length))) = file)
    End Function

    <Fact>
    Public Sub OpenOnAMissingFileFailsAndRaisesOnDataError()
        Using h As New HostedControl
            Dim message As String = Nothing
            AddHandler h.Data.OnDataError, Sub() message = h.Data.ErrorMsg
            ' The stub adds FailIfMissing to the connection string, so a missing file fails to
            ' open, raises OnDataError with ErrorMsg set, and is not created.
            Assert.False(h.Data.Open("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=ΛΕΙΠΕΙ.MDB", Students, CommandType.Text))
            Assert.StartsWith("Δεν μπορώ να ανοίξω τη σύνδεση", message)
            Assert.False(IO.File.Exists("ΛΕΙΠΕΙ.MDB"))
        End Using
    End Sub
End Class
