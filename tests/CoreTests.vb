Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>The rules the page's jobs rest on, in the Core classes.</summary>
Public Class CoreTests

    <Fact>
    Public Sub PatientNumberConvertFormatsDigitsAloneAndUpperCasesOtherText()
        Dim patients As New PatientBLL
        ' "123" is all digits, so it goes through PatientNumberFormat. "pt000123" has letters, so
        ' it is only upper-cased and reaches the same number.
        Assert.Equal("PT000123", patients.PatientNumberConvert("123"))
        Assert.Equal("PT000123", patients.PatientNumberConvert("pt000123"))
        Assert.Equal("12A", patients.PatientNumberConvert("12a"))
    End Sub

    <Fact>
    Public Sub IPSearchRoomBookingTakesWholeDaysOfOneHospitalAndAndsTheCondition()
        ' Reset empties the tables so bookings from other tests cannot change the counts.
        Reset()
        Book("IP1", "PT000123", 0)
        Book("IP2", "PT000456", 1, "C", roomType:="R2")
        Book("IP3", "PT000123", 2)
        ' IP4 belongs to hospital 2 and IP5 is booked for today plus 3, so the search leaves both
        ' out.
        Book("IP4", "PT000123", 1, hospital:="2")
        Book("IP5", "PT000123", 3)
        Dim admissions As New IPAdmissionBLL

        ' From and To at a later hour of the day still take whole days.
        Dim bookings As DataTable = admissions.IPSearchRoomBooking(PageHospital, Date.Today.AddHours(20), Date.Today.AddDays(2).AddHours(1), "")
        ' The rows come ordered by booked-for date: IP1 (day 0), IP2 (day 1), IP3 (day 2).
        Assert.Equal({"IP1", "IP2", "IP3"}, bookings.Rows.Cast(Of DataRow)().Select(Function(row) row("IP_NO")))
        ' IP4 and IP5 are filtered out before counting, so R1 counts 2. The values are Long
        ' because COUNT returns bigint, and "COUNT1" still finds the column because DataRow lookup
        ' by name ignores case.
        Assert.Equal({2L, 1L, 2L}, bookings.Rows.Cast(Of DataRow)().Select(Function(row) row("COUNT1")))
        Assert.Equal(Date.Today.AddDays(1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), bookings.Rows(1)("IPD_BOOKEDFOR"))

        ' The condition uses the joined PTC_PTNAME, and only Anna Brown matches BROWN.
        Dim named As DataTable = admissions.IPSearchRoomBooking(PageHospital, Date.Today, Date.Today.AddDays(2), "upper(PTC_PTNAME) LIKE '%BROWN%'")
        Assert.Equal({"IP2"}, named.Rows.Cast(Of DataRow)().Select(Function(row) row("IP_NO")))
    End Sub

    <Fact>
    Public Sub IPRoomBookingUpdateSavesAllOrNothing()
        Reset()
        Book("IP1", "PT000123", 0)
        Book("IP2", "PT000456", 0)
        Dim admissions As New IPAdmissionBLL
        Dim cancelFirst As New RoomBlockDto With {.PatIpno = "IP1", .BookingStatus = "C", .IpSlNo = "1"}

        ' The database refuses the second (an IP_SLNO that is no number): nothing is saved.
        Assert.False(admissions.IPRoomBookingUpdate(New List(Of RoomBlockDto) From {cancelFirst, New RoomBlockDto With {.PatIpno = "IP2", .BookingStatus = "C", .IpSlNo = "x"}}))
        ' IP1 stays "B" because the rollback also undid the first update, which had succeeded.
        Assert.Equal("B", Status("IP1"))

        Assert.True(admissions.IPRoomBookingUpdate(New List(Of RoomBlockDto) From {cancelFirst}))
        Assert.Equal("C", Status("IP1"))
        Assert.Equal("B", Status("IP2"))
    End Sub

End Class
