Imports System.Configuration
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

''' <summary>
''' Makes the tests' own rows in the site's database, each test on a store counter of its own.
''' </summary>
Public Module TestData
    ''' <summary>
    ''' Gives eleven characters: T plus the first ten hex digits of a new GUID, so no other test
    ''' shares the code. Tests also use it as a user code.
    ''' </summary>
    Public Function NewCounter() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Public Function Execute(ByVal sql As String, ParamArray values As Object()) As Object
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    ' Nothing becomes DBNull.Value, so an omitted value such as the expiry is
                    ' stored as SQL NULL.
                    command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Adds a quotation dated daysAgo days before today and returns its serial number.
    ''' </summary>
    Public Function AddQuotation(ByVal counter As String, ByVal number As Integer, ByVal daysAgo As Integer, Optional ByVal supplier As String = "Supplier",
                                 Optional ByVal description As String = "Description", Optional ByVal expiry As Object = Nothing,
                                 Optional ByVal amount As Decimal = 10D, Optional ByVal cancel As String = "N", Optional ByVal itemCode As String = Nothing) As Integer
        ' Each quotation gets its own new supplier row and joins on that row's generated code.
        Dim supplierCode As Object = Execute("INSERT INTO supplier (suc_name) VALUES (@p0) RETURNING suc_code", supplier)
        ' CURRENT_DATE - @p2 uses the database's date, so a daysAgo of 5 dates the row five days
        ' before it.
        Dim serial As Integer = CInt(Execute("INSERT INTO quotation (store_counter, qu_no, qud_date, suc_code, quc_desc, qud_expiry, qun_amount, quc_cancel)" &
            " VALUES (@p0, @p1, CURRENT_DATE - @p2, @p3, @p4, @p5, @p6, @p7) RETURNING quc_slno",
            counter, number, daysAgo, supplierCode, description, expiry, amount, cancel))
        ' An item row is added only when an item code is given; it is the row that the item
        ' filter's EXISTS looks for.
        If itemCode IsNot Nothing Then
            Execute("INSERT INTO quotation_item (quc_slno, item_code) VALUES (@p0, @p1)", serial, itemCode)
        End If
        Return serial
    End Function

    Public Function Today(Optional ByVal days As Integer = 0) As String
        ' Returns the dd/MM/yyyy text used in the page's date fields; a negative days gives a past
        ' day, so Today(-1) is yesterday.
        Return Date.Today.AddDays(days).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
End Module

''' <summary>
''' A browser's view of the quotation list: signs in through the stand-in, keeps the session
''' cookie and the form's fields, and posts back through UpdatePanel2 as the page's script does.
''' </summary>
Public Class ListBrowser
    ''' <summary>
    ''' The prefix that the content placeholder gives to the list's controls in posted field names.
    ''' </summary>
    Public Const Prefix As String = "ctl00$DoctorContentPlaceHolder$"
    ''' <summary>
    ''' The cookie container keeps the session cookie between requests. Relative paths resolve
    ''' against the SITE_URL environment variable.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {
        .BaseAddress = New Uri(Environment.GetEnvironmentVariable("SITE_URL"))}
    Private ReadOnly _fields As New Dictionary(Of String, String)
    Public Property Html As String
    Public Property LastUrl As Uri

    Public Sub Open(ByVal url As String)
        Dim response As HttpResponseMessage = _client.GetAsync(url).Result
        LastUrl = response.RequestMessage.RequestUri
        Read(response)
    End Sub

    Public Sub SignIn(ByVal counter As String)
        ' The sign-in values go as query values. The reply is expected to redirect to the
        ' quotation list, so Html then holds the list's first load.
        Open("Login.aspx?HoCode=H1&UserCode=U1&UserName=Tester&StoreCounter=" & counter)
    End Sub

    ''' <summary>
    ''' An asynchronous postback of UpdatePanel2 with eventTarget, after the given fields are set.
    ''' </summary>
    Public Sub PostBack(ByVal eventTarget As String, ParamArray fieldValues As String())
        ' Arguments come as name, value pairs; they go into _fields and so persist for later
        ' postbacks.
        For i As Integer = 0 To fieldValues.Length - 1 Step 2
            _fields(fieldValues(i)) = fieldValues(i + 1)
        Next
        ' Works on a copy, so the postback-only keys below are not carried into later requests.
        Dim form As New Dictionary(Of String, String)(_fields)
        ' The ScriptManager field names the UpdatePanel and the triggering control, separated by a
        ' bar.
        form("ctl00$ScriptManager1") = Prefix & "UpdatePanel2|" & eventTarget
        form("__EVENTTARGET") = eventTarget
        form("__EVENTARGUMENT") = ""
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, "PharmacyStore/QuotationList.aspx") With {.Content = New FormUrlEncodedContent(form)}
        ' Asks for the pipe-delimited partial reply, whose hidden fields Read picks up.
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Read(_client.SendAsync(request).Result)
    End Sub

    Private Sub Read(ByVal response As HttpResponseMessage)
        Html = response.Content.ReadAsStringAsync().Result
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            ' Buttons are skipped so that their values are not posted. For radios, only the
            ' checked one's value is kept, so the group posts its current choice.
            If name Is Nothing OrElse input.Value.Contains("type=""button""") Then Continue For
            If input.Value.Contains("type=""radio""") Then
                If input.Value.Contains("checked") Then _fields(name) = Attribute(input.Value, "value")
            Else
                _fields(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        ' Partial replies carry updated hidden fields, such as view state, as
        ' |hiddenField|name|value| entries rather than input tags.
        For Each hidden As Match In Regex.Matches(Html, "\|hiddenField\|(\w+)\|([^|]*)\|")
            _fields(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
    End Sub

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        ' Matches only double-quoted attributes with whitespace before them. The value is
        ' HTML-decoded, and Nothing means the attribute is missing.
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    Public Function Field(ByVal name As String) As String
        Return _fields(name)
    End Function

    ''' <summary>
    ''' The serial numbers on the listed rows' edit icons, in the listed order.
    ''' </summary>
    Public Function Serials() As List(Of Integer)
        ' Unlike the data tests' sorted Serials, these stay in page order, so the row order can be
        ' asserted.
        Return Regex.Matches(Html, "data-qslno='(\d+)'").Cast(Of Match)().Select(Function(m) CInt(m.Groups(1).Value)).ToList()
    End Function

    ''' <summary>
    ''' The cancelled, expired and total counts of the summary boxes.
    ''' </summary>
    Public Function Counts() As String
        ' Reads the digits after the element whose id ends in _DivCanceled, _DivExpired or
        ' _divtotal; a missing box gives an empty entry.
        Return String.Join(",", {"DivCanceled", "DivExpired", "divtotal"}.Select(
            Function(id) Regex.Match(Html, "_" & id & """[^>]*>\s*(\d+)").Groups(1).Value))
    End Function
End Class
