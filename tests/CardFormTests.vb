Imports ADONET_Data_Control
Imports ADONET_Data_Control_Test

' The card form over the students in the order it reads them (see DataControlTests).
Public Class CardFormTests

    ''' <summary>
    ''' Clicks the toolbar button whose Text equals the given text by raising OnButtonClick on
    ''' ToolBar1. First throws when no button has that text, so a renamed button fails the test.
    ''' </summary>
    Private Shared Sub Tool(ByVal form As frmKartela, ByVal text As String)
        Dim bar = Find(Of ToolBar)(form, "ToolBar1")
        LightButtonTests.Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = text)))
    End Sub

    ''' <summary>Types into a box and leaves it, which validates it and hands the text to its binding.</summary>
    Private Shared Function Type(ByVal form As frmKartela, ByVal name As String, ByVal text As String) As Boolean
        ' Validating handlers refuse text by setting Cancel on this argument, so the result is
        ' False exactly when the typed text was refused.
        Dim check As New System.ComponentModel.CancelEventArgs
        Box(form, name).Text = text
        LightButtonTests.Raise(Box(form, name), "OnValidating", check)
        Return Not check.Cancel
    End Function

    ''' <summary>
    ''' Captions in these tests read "REC : position / count", counted from 1. The position is "+"
    ''' while a new record is being added, and " (Φίλτρο)" follows the count under a filter.
    ''' </summary>
    Private Shared Function Caption(ByVal form As frmKartela) As String
        Return Find(Of ADONETDC)(form, "DataMaqhtes").Caption
    End Function

    Private Shared Function Box(ByVal form As frmKartela, ByVal name As String) As TextBox
        Return Find(Of TextBox)(form, name)
    End Function

    <Fact>
    Public Sub OpensOnTheFirstStudentWithAllFieldsBound()
        ' The date is compared through ToShortDateString, so the check follows the current
        ' culture's format rather than a fixed pattern.
        Using form = Shown(Of frmKartela)()
            Assert.Equal("REC : 1 / 6", Caption(form))
            Assert.Equal("Αντωνίου", Box(form, "txtEpwnymo").Text)
            Assert.Equal("Μαρία", Box(form, "txtOnoma").Text)
            Assert.Equal("1982", Box(form, "txtEtosGen").Text)
            Assert.Equal(New Date(2001, 9, 11).ToShortDateString(), Box(form, "txtDateInsert").Text)
            Assert.False(Find(Of CheckBox)(form, "chkDiekopse").Checked)
            Assert.Equal("Α2", Find(Of ComboBox)(form, "cboTaxeis").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NavigatorButtonMovesTheCaption()
        ' BtnLast and BtnPrevious sit inside the data control and are found by name. The last two
        ' rows differ in chkDiekopse and cboTaxeis, so the step back shows the check box and combo
        ' box following the position.
        Using form = Shown(Of frmKartela)()
            Find(Of LightButton.LightButton)(Find(Of ADONETDC)(form, "DataMaqhtes"), "BtnLast").PerformClick()
            Assert.Equal("REC : 6 / 6", Caption(form))
            Assert.Equal("Νίκος", Box(form, "txtOnoma").Text)
            Assert.False(Find(Of CheckBox)(form, "chkDiekopse").Checked)
            Find(Of LightButton.LightButton)(Find(Of ADONETDC)(form, "DataMaqhtes"), "BtnPrevious").PerformClick()
            Assert.Equal("REC : 5 / 6", Caption(form))
            Assert.True(Find(Of CheckBox)(form, "chkDiekopse").Checked)
            Assert.Equal("Α1", Find(Of ComboBox)(form, "cboTaxeis").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewStudentIsSavedAndShown()
        Using form = Shown(Of frmKartela)()
            Tool(form, "Νέα εγγραφή")
            Assert.Equal("REC : + / 6", Caption(form))
            Type(form, "txtEpwnymo", "Βασιλείου")
            Type(form, "txtOnoma", "Άννα")
            Type(form, "txtEtosGen", "1988")
            Tool(form, "Αποθήκευση")
            Assert.Equal(1L, Scalar("select count(*) from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v and ΟΝΟΜΑ = 'Άννα' and ΕΤΟΣ_ΓΕΝΝΗΣΗΣ = 1988", "Βασιλείου"))
            ' After the save the rows are read again in surname order. The new surname sorts
            ' between the first and second existing ones, so it lands at position 2 of 7 and stays
            ' shown.
            Assert.Equal("REC : 2 / 7", Caption(form))
            Assert.Equal("Βασιλείου", Box(form, "txtEpwnymo").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditIsSaved()
        Using form = Shown(Of frmKartela)()
            Type(form, "txtOnoma", "Μαρίνα")
            Tool(form, "Αποθήκευση")
            Assert.Equal("Μαρίνα", Scalar("select ΟΝΟΜΑ from ΜΑΘΗΤΕΣ where ID = @v", 1))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheStudent()
        ' The first delete is answered No and leaves all six rows. The second is answered Yes and
        ' removes the first row, so the form shows position 1 of 5, and exactly two message boxes
        ' are seen.
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(DialogResult.No, DialogResult.Yes)
            Tool(form, "Διαγραφή")
            Assert.Equal(6L, Scalar("select count(*) from ΜΑΘΗΤΕΣ"))
            Tool(form, "Διαγραφή")
            Assert.Equal(0L, Scalar("select count(*) from ΜΑΘΗΤΕΣ where ΕΠΩΝΥΜΟ = @v", "Αντωνίου"))
            Assert.Equal("REC : 1 / 5", Caption(form))
            Assert.Equal(2, answers.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NewStudentCancelledThroughDeleteReturnsToTheRecordBefore()
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(DialogResult.Yes)
            ' RsGotoRecord counts from 0, so record 2 is shown as position 3.
            Find(Of ADONETDC)(form, "DataMaqhtes").RsGotoRecord(2)
            Tool(form, "Νέα εγγραφή")
            Tool(form, "Διαγραφή")
            ' Deleting a record that is still being added asks only this question. Answered Yes,
            ' it drops the new row without touching the file, and the form returns to the record
            ' it left.
            Assert.Equal("Θέλετε να ακυρώσετε την εισαγωγή;", answers.Messages.Single())
            Assert.Equal("REC : 3 / 6", Caption(form))
            Assert.Equal("Ζαχαρίου", Box(form, "txtEpwnymo").Text)
            Assert.Equal(6L, Scalar("select count(*) from ΜΑΘΗΤΕΣ"))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshShowsAStudentAddedFromOutside()
        Using form = Shown(Of frmKartela)()
            ' The row is written straight to the file, so the form sees it only after Ανανέωση
            ' reloads. The reload returns to position 1, and the new surname sorts after all
            ' others, so BtnLast reaches it at 7.
            Scalar("insert into ΜΑΘΗΤΕΣ (ΕΠΩΝΥΜΟ, ΟΝΟΜΑ) values (@v, 'Ιωάννα')", "Ωραιοπούλου")
            Tool(form, "Ανανέωση")
            Assert.Equal("REC : 1 / 7", Caption(form))
            Assert.Equal("Αντωνίου", Box(form, "txtEpwnymo").Text)
            Find(Of LightButton.LightButton)(Find(Of ADONETDC)(form, "DataMaqhtes"), "BtnLast").PerformClick()
            Assert.Equal("REC : 7 / 7", Caption(form))
            Assert.Equal("Ωραιοπούλου Ιωάννα", Box(form, "txtEpwnymo").Text & " " & Box(form, "txtOnoma").Text)
        End Using
    End Sub

    <Fact>
    Public Sub FindDialogLandsOnTheMatchOrSaysNothingWasFound()
        ' Each answer is made an Action(Of Form), so Dialogs hands the criteria dialog to it
        ' instead of treating it as a button result. It fills only the surname box, so frmCriteria
        ' builds one field/value pair.
        Dim search = Function(surname As String) CType(Sub(dialog As Form)
                                                             Find(Of TextBox)(dialog, "txtEpwnymo").Text = surname
                                                             Find(Of Button)(dialog, "btnOK").PerformClick()
                                                         End Sub, Action(Of Form))
        ' The lower-case first search still lands on position 4, so this search ignores case. The
        ' second matches nothing, and its message box takes the third answer, so Messages holds
        ' only that text while the position stays at 4.
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(search("κων"), search("Ωμέγα"), DialogResult.OK)
            Tool(form, "Εύρεση")
            Assert.Equal("REC : 4 / 6", Caption(form))
            Tool(form, "Εύρεση")
            Assert.Equal("Δεν βρέθηκε", answers.Messages.Single())
            Assert.Equal("REC : 4 / 6", Caption(form))
        End Using
    End Sub

    <Fact>
    Public Sub SortsDescendingAndAscending()
        Using form = Shown(Of frmKartela)()
            ' The descending sort puts the shared surname first, and its row with the earlier
            ' first name leads, so ties fall back to first name ascending.
            Tool(form, "Ταξ/ση Φθίν")
            Assert.Equal("Παπαδόπουλος Γιώργος", Box(form, "txtEpwnymo").Text & " " & Box(form, "txtOnoma").Text)
            Tool(form, "Ταξ/ση Αύξ")
            Assert.Equal("Αντωνίου", Box(form, "txtEpwnymo").Text)
        End Using
    End Sub

    <Fact>
    Public Sub FilterShowsOnlyThoseBornBefore1980()
        Using form = Shown(Of frmKartela)()
            Dim data = Find(Of ADONETDC)(form, "DataMaqhtes")
            Find(Of Button)(form, "btnFilterOn").PerformClick()
            Assert.EndsWith(" / 2 (Φίλτρο)", Caption(form))
            ' Every row left in the control's view must have ΕΤΟΣ_ΓΕΝΝΗΣΗΣ under 1980; the Object
            ' value is compared late bound.
            Assert.All(data.objDataView.Cast(Of DataRowView)(), Sub(row) Assert.True(row("ΕΤΟΣ_ΓΕΝΝΗΣΗΣ") < 1980))
            Find(Of Button)(form, "btnFilterOff").PerformClick()
            Assert.Equal("REC : 1 / 6", Caption(form))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateSurnamesAreListed()
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(DialogResult.OK)
            Find(Of Button)(form, "btnFindDoubleEpwnymo").PerformClick()
            ' The message lists each surname that occurs more than once, each followed by vbCrLf;
            ' only one surname repeats.
            Assert.Equal("Παπαδόπουλος" & vbCrLf, answers.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub YearAndDateRefuseBadTextAndStoreEmptyWhenCleared()
        ' Each box refuses "χχ" with one message box, two in all, and accepts an empty text. The
        ' save then stores NULL in both fields of the first row.
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(DialogResult.OK, DialogResult.OK)
            For Each name In {"txtEtosGen", "txtDateInsert"}
                Assert.False(Type(form, name, "χχ"))
                Assert.True(Type(form, name, ""))
            Next
            Assert.Equal(2, answers.Messages.Count)
            Tool(form, "Αποθήκευση")
            Assert.Equal(1L, Scalar("select count(*) from ΜΑΘΗΤΕΣ where ΕΤΟΣ_ΓΕΝΝΗΣΗΣ is null and ΗΜΕΡΟΜ_ΕΓΓΡΑΦΗΣ is null and ΕΠΩΝΥΜΟ = @v", "Αντωνίου"))

            ' With no students there is no row to clear, and leaving the empty boxes is still allowed.
            Scalar("delete from ΜΑΘΗΤΕΣ")
            Tool(form, "Ανανέωση")
            Assert.True(Type(form, "txtEtosGen", ""))
            Assert.True(Type(form, "txtDateInsert", ""))
        End Using
    End Sub

    <Fact>
    Public Sub DataErrorIsShown()
        Using form = Shown(Of frmKartela)(), answers As New Dialogs(DialogResult.OK)
            ' Another user removes the student in the meantime, so the save finds no row to update.
            Scalar("delete from ΜΑΘΗΤΕΣ where ID = @v", 1)
            Type(form, "txtOnoma", "Μαρίνα")
            ' The edit is on a row the file no longer holds, so the save updates nothing and the
            ' form reports it in a message box, answered OK.
            Tool(form, "Αποθήκευση")
            Assert.StartsWith("Δεν μπορώ να αποθηκεύσω τις αλλαγές στη Βάση", answers.Messages.Single())
        End Using
    End Sub
End Class
