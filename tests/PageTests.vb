''' <summary>One test a job of the page, through HTTP requests to the page as host/start.sh serves it.</summary>
Public Class PageTests

    ''' <summary>
    ''' Formats today plus the given days as dd/MM/yyyy with the invariant culture, the text the
    ''' page shows in its date boxes.
    ''' </summary>
    Private Shared Function Day(ByVal days As Integer) As String
        Return Date.Today.AddDays(days).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub OpeningListsTodaysBookingsOfTheSessionsHospitalWithTheirStatus()
        Reset()
        Book("IP1", "PT000123", 0, "C")
        Book("IP2", "PT000456", 0)
        ' IP3 is another hospital and IP4 is booked for tomorrow, so neither falls within the
        ' session hospital's today.
        Book("IP3", "PT000123", 0, hospital:="2")
        Book("IP4", "PT000123", 1)

        Dim page As PageClient = New PageClient().Open()

        Assert.Equal(Day(0), page.Value("txtfrom"))
        Assert.Equal(Day(0), page.Value("txtto"))
        ' Rows maps each IP_NO to the status its list shows, so the cancelled IP1 reads C.
        Assert.Equal(New Dictionary(Of String, String) From {{"IP1", "C"}, {"IP2", "B"}}, page.Rows())
    End Sub

    <Fact>
    Public Sub SearchByDateRangeListsTheBookingsBookedForDatesWithinIt()
        Reset()
        Book("IP1", "PT000123", 1)
        Book("IP2", "PT000123", 2)
        ' Day 5 is the To date and is listed because both ends are included; day 6 lies outside.
        Book("IP3", "PT000123", 5)
        Book("IP4", "PT000123", 6)

        Dim page As PageClient = New PageClient().Open().Post("txtfrom", Day(2), "txtto", Day(5), "BtnShow", " Search ")

        Assert.Equal({"IP2", "IP3"}, page.Rows().Keys)
    End Sub

    <Fact>
    Public Sub SearchByPatientIdTypedAsDigitsFindsThatPatientsBookings()
        Reset()
        Book("IP1", "PT000123", 0)
        Book("IP2", "PT000456", 0)

        ' "123" is digits alone. The test expects the page to find PT000123 and to write that
        ' number back into the box.
        Dim page As PageClient = New PageClient().Open().Post("txtPatientID", "123", "BtnShow", " Search ")

        Assert.Equal({"IP1"}, page.Rows().Keys)
        Assert.Equal("PT000123", page.Value("txtPatientID"))
    End Sub

    <Fact>
    Public Sub SearchByPartOfANameInAnotherCaseFindsThatPatientsBookings()
        Reset()
        Book("IP1", "PT000123", 0)
        Book("IP2", "PT000456", 0)

        ' The apostrophe is doubled for the SQL literal. The later "o'n" search checks that a
        ' quote in the typed name still finds this patient.
        Run("INSERT INTO PATIENT VALUES ('PT000789', 'Mr.', 'Sean O''Neill')")
        Book("IP3", "PT000789", 0)

        ' "sMi" matches only John Smith, so case is ignored and part of the name is enough.
        Dim page As PageClient = New PageClient().Open().Post("txtPatientName", "sMi", "BtnShow", " Search ")

        Assert.Equal({"IP1"}, page.Rows().Keys)
        Assert.Equal({"IP3"}, page.Post("txtPatientName", "o'n", "BtnShow", " Search ").Rows().Keys)
    End Sub

    <Fact>
    Public Sub SaveKeepsABookingSetToCancelledCancelled()
        Reset()
        Book("IP1", "PT000123", 0)
        Book("IP2", "PT000456", 0)
        Dim page As PageClient = New PageClient().Open()

        ' Only IP2's status list is changed; every other field is posted as the page showed it.
        page.Post(page.StatusField("IP2"), "C", "btSave", "Save [Alt+S]")

        Assert.Contains("ShowError('Info','Data Successfully Saved')", page.Html)
        Assert.Equal("B", Status("IP1"))
        Assert.Equal("C", Status("IP2"))
        ' A new search reads the saved status back from the database rather than from the posted
        ' form.
        Assert.Equal("C", page.Post("BtnShow", " Search ").Rows()("IP2"))
    End Sub

    <Fact>
    Public Sub SaveWithNothingListedSaysThereIsNothingToSave()
        Reset()

        ' With nothing listed after Reset, Save must answer with a message instead of saving.
        Dim page As PageClient = New PageClient().Open().Post("btSave", "Save [Alt+S]")

        Assert.Contains("ShowError('Info','There is nothing to save')", page.Html)
    End Sub

End Class
