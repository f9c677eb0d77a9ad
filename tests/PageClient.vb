Imports System.Text.RegularExpressions

''' <summary>Opens the served page and posts its form back as a browser does, keeping the session's cookie.</summary>
Public Class PageClient

    Private Const PageUrl As String = "http://127.0.0.1:8080/IP/BookingWaitingList.aspx"
    Private ReadOnly _client As New HttpClient()

    ''' <summary>The HTML of the last answer.</summary>
    Public Property Html As String

    Public Function Open() As PageClient
        Html = _client.GetStringAsync(PageUrl).Result
        Return Me
    End Function

    ''' <summary>Posts the form's inputs and selects as they stand, changed by the given name/value pairs (a button's name and text among them).</summary>
    Public Function Post(ByVal ParamArray changes() As String) As PageClient
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            If name <> "" AndAlso Attribute(input.Value, "type") <> "submit" Then
                fields(name) = Attribute(input.Value, "value")
            End If
        Next
        For Each selectTag As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            fields(selectTag.Groups(1).Value) = SelectedValue(selectTag.Groups(2).Value)
        Next
        For i As Integer = 0 To changes.Length - 1 Step 2
            fields(changes(i)) = changes(i + 1)
        Next
        Dim response As HttpResponseMessage = _client.PostAsync(PageUrl, New FormUrlEncodedContent(fields)).Result
        Html = response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ''' <summary>The IP_NO of each listed row, and the value its status list shows.</summary>
    Public Function Rows() As Dictionary(Of String, String)
        Dim listed As New Dictionary(Of String, String)
        For Each row As Match In Regex.Matches(Html, "name=""rptIpRomBook\$(\w+)\$hdIpNo"" value=""([^""]*)"".*?<select[^>]*>(.*?)</select>", RegexOptions.Singleline)
            listed(row.Groups(2).Value) = SelectedValue(row.Groups(3).Value)
        Next
        Return listed
    End Function

    ''' <summary>The form name of the status list of the row that lists ipNo.</summary>
    Public Function StatusField(ByVal ipNo As String) As String
        Dim item As String = Regex.Match(Html, "name=""rptIpRomBook\$(\w+)\$hdIpNo"" value=""" & ipNo & """").Groups(1).Value
        Return "rptIpRomBook$" & item & "$cmbBookingStatus"
    End Function

    Public Function Value(ByVal id As String) As String
        Return Attribute(Regex.Match(Html, "<input [^>]*id=""" & id & """[^>]*>").Value, "value")
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return System.Net.WebUtility.HtmlDecode(Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value)
    End Function

    Private Shared Function SelectedValue(ByVal options As String) As String
        Dim selected As Match = Regex.Match(options, "selected=""selected"" value=""([^""]*)""")
        Return If(selected.Success, selected, Regex.Match(options, "value=""([^""]*)""")).Groups(1).Value
    End Function

End Class
