Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Globalization
Imports System.Data
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class IP_BookingWaitingList
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Holds the last search result. Its rows are read by index alongside the repeater items, so it
    ''' must stay in the same order as the bound data.
    ''' </summary>
    Private dt As New DataTable
    Private _ipAdmissionBLL As New IPAdmissionBLL
    Private _genFunc As New GenFunction


    ''' <summary>
    ''' Builds a filter from the patient fields, runs the room-booking search for the session's
    ''' HoCode and date range, binds the repeater, then sets each row's status dropdown from the
    ''' data.
    ''' </summary>
    Private Sub roomBookingSearch()

        Dim strCondition As String = ""

        Dim fromDateTxt As New Date
        _genFunc.ConvertToDate(txtfrom.Value, fromDateTxt, "dd/MM/yyyy")
        Dim toDateTxt As New Date
        _genFunc.ConvertToDate(txtto.Value, toDateTxt, "dd/MM/yyyy")

        Dim _patientBLL As PatientBLL
        If txtPatientID.Value.Trim.Length > 0 Then
            _patientBLL = New PatientBLL
            ' Normalizes the entered patient number and writes it back. The next line pushes the
            ' same value to the client-side field.
            txtPatientID.Value = _patientBLL.PatientNumberConvert(txtPatientID.Value.Trim)

            RunScript("$('#txtPatientID').val('" & HttpUtility.JavaScriptStringEncode(txtPatientID.Value) & "')")
            ' Single quotes are doubled to keep the value inside the SQL literal. Each clause ends
            ' in " AND " so clauses can simply be appended.
            strCondition = "  IPADMISS.PT_NO= '" & txtPatientID.Value.Trim.Replace("'", "''") & "'  AND "
        End If

        If txtPatientName.Value.Trim.Length > 0 Then
            strCondition = strCondition & " upper(PTC_PTNAME) LIKE '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' AND "
        End If

        strCondition = strCondition.Trim
        ' Strips the trailing connector. For example, "IPADMISS.PT_NO= '5'  AND" after Trim ends
        ' in " AND", so 4 characters are cut. With no patient fields entered, the condition stays
        ' empty.
        If Right(strCondition.ToUpper, 4) = " AND" Then
            strCondition = strCondition.Substring(0, strCondition.Length - 4)
        ElseIf Right(strCondition.ToUpper, 3) = " OR" Then
            strCondition = strCondition.Substring(0, strCondition.Length - 3)
        End If


        ' Session("HoCode") must be set, or ToString fails on Nothing.
        dt = _ipAdmissionBLL.IPSearchRoomBooking(Session("HoCode").ToString, fromDateTxt, toDateTxt, strCondition)
        rptIpRomBook.DataSource = dt
        rptIpRomBook.DataBind()


        Dim row As Integer
        With rptIpRomBook
            ' Relies on repeater item N matching dt row N.
            For row = 0 To rptIpRomBook.Items.Count - 1 Step 1
                ' A status of "B" selects "B" and any other non-null status selects "C". A null
                ' status leaves the dropdown's default.
                If Not IsDBNull(dt.Rows(row)("IPC_STATUS")) Then
                    If dt.Rows(row)("IPC_STATUS") = "B" Then
                        CType(.Items(row).FindControl("cmbBookingStatus"), HtmlControls.HtmlSelect).Value = "B"
                    Else
                        CType(.Items(row).FindControl("cmbBookingStatus"), HtmlControls.HtmlSelect).Value = "C"
                    End If
                End If
            Next

        End With

    End Sub
    ''' <summary>
    ''' The key joins a timestamp with Rnd output so that several scripts in one request get
    ''' distinct keys. With addScriptTag, the script is deferred until the document is ready.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, [GetType](), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Registered on every request, postbacks included.
        RunScript("dateload();")
        ' Today's date range applies only on first load. Postbacks keep the dates the user
        ' entered.
        If Not IsPostBack Then
            txtfrom.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtto.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            roomBookingSearch()

        End If
    End Sub

    Protected Sub btSave_Click(sender As Object, e As System.EventArgs) Handles btSave.Click
        Dim _roomBlockList As New List(Of RoomBlockDto)
        If rptIpRomBook.Items.Count > 0 Then
            Dim _roomBlock As RoomBlockDto
            Dim row As Integer

            With rptIpRomBook
                For row = 0 To rptIpRomBook.Items.Count - 1 Step 1
                    _roomBlock = New RoomBlockDto
                    _roomBlock.PatIpno = CType(.Items(row).FindControl("hdIpNo"), HiddenField).Value
                    _roomBlock.BookingStatus = CType(.Items(row).FindControl("cmbBookingStatus"), HtmlControls.HtmlSelect).Value
                    _roomBlock.IpSlNo = CType(.Items(row).FindControl("hdIpSlNo"), HiddenField).Value

                    ' Only rows switched to "C" are sent, so booked rows are left untouched. If
                    ' none are "C", an empty list is still passed to the update.
                    If _roomBlock.BookingStatus = "C" Then
                        _roomBlockList.Add(_roomBlock)
                    End If
                Next
            End With


            If _ipAdmissionBLL.IPRoomBookingUpdate(_roomBlockList) Then
                ' Re-running the search reloads the grid with the saved statuses.
                roomBookingSearch()
                _genFunc.RunScript(Me, "ShowError('Info','Data Successfully Saved');", True)
            Else
                _genFunc.RunScript(Me, "ShowError('Error','Data Cannot Be Saved');", True)
            End If

        Else
            ' Reached only when the search returned no rows.
            _genFunc.RunScript(Me, "ShowError('Info','There is nothing to save');", False)
        End If
    End Sub

    Protected Sub BtnShow_Click(sender As Object, e As System.EventArgs) Handles BtnShow.Click
        roomBookingSearch()
    End Sub

End Class
