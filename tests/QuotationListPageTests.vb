Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' The quotation list's jobs through HTTP, as a browser does them: open, search, filter, counter
''' change. One class, so that its tests run one at a time.
''' </summary>
Public Class QuotationListPageTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test has its own cookies, session and
    ''' form fields.
    ''' </summary>
    Private ReadOnly _browser As New ListBrowser()
    Private Const Prefix As String = ListBrowser.Prefix

    <Fact>
    Public Sub WithoutSessionTheListGoesToSignIn()
        ' HttpClient follows the redirect, so LastUrl is the address finally fetched.
        _browser.Open("PharmacyStore/QuotationList.aspx")

        Assert.Equal("/Login.aspx", _browser.LastUrl.AbsolutePath)
    End Sub

    <Fact>
    Public Sub FirstLoadListsTodaysRowsOfTheCounter()
        Dim counter As String = NewCounter()
        Dim older As Integer = AddQuotation(counter, 3, 0, "Supplier with a long name", "Short", Date.Today.AddDays(-1), 12.5D)
        Dim newer As Integer = AddQuotation(counter, 11, 0, "Medisupply", "Description longer than sixteen", amount:=3D, cancel:="Y")
        AddQuotation(counter, 20, 1)
        AddQuotation(NewCounter(), 21, 0)
        ' The list reads the decimal places on its first load, which SignIn triggers. The value is
        ' raised only around that call and put back to 2 in Finally, even if sign-in throws.
        Execute("UPDATE hospital_param SET amount_decimals = 3")
        Try
            _browser.SignIn(counter)
        Finally
            Execute("UPDATE hospital_param SET amount_decimals = 2")
        End Try
        Dim html As String = Regex.Replace(_browser.Html, "\s+", " ")

        Assert.Equal(Today(), _browser.Field(Prefix & "txtFrmDate"))
        Assert.Equal(Today(), _browser.Field(Prefix & "txtToDate"))
        Assert.Equal({newer, older}, _browser.Serials())
        ' Supplier and description are cut to 16 characters, with the full text kept in the title:
        ' 'Supplier with a long name' becomes 'Supplier with a ' and 'Description longer than
        ' sixteen' becomes 'Description long'.
        Assert.Contains("<td title='Supplier with a long name'> Supplier with a </td>", html)
        Assert.Contains("<td title='Description longer than sixteen'> Description long </td>", html)
        ' The older row shows yesterday's expiry and 12.5 with three decimals. The newer row has
        ' no expiry, so its cell is empty, and 3 shows as 3.000.
        Assert.Contains("<td> " & Today(-1) & " </td> <td style=""text-align: right;""> 12.500", html)
        Assert.Contains("<td> </td> <td style=""text-align: right;""> 3.000", html)
        ' Each row has an Expired and a Canceled badge whose style shows or hides it. In the
        ' listed order, the newer row is cancelled but not expired, and the older one is expired
        ' but not cancelled.
        Dim badges As String = String.Join(",", Regex.Matches(html, "<div style='([^']*)' class=""LGShadow [^""]*(Expired|Canceled)").Cast(Of Match)().Select(Function(m) m.Groups(2).Value & ":" & m.Groups(1).Value.Replace(" ", "")))
        Assert.Equal("Expired:display:none;,Canceled:display:block;,Expired:display:block;,Canceled:display:none;", badges)
        Assert.Equal("1,1,2", _browser.Counts())
    End Sub

    <Fact>
    Public Sub SearchListsRowsOfTheDatesNumberAndItem()
        Dim counter As String = NewCounter()
        Dim first As Integer = AddQuotation(counter, 1, 9, itemCode:="PARA500")
        Dim last As Integer = AddQuotation(counter, 2, 7)
        AddQuotation(counter, 3, 10, itemCode:="PARA500")
        AddQuotation(counter, 4, 6)
        _browser.SignIn(counter)

        ' Fields set here stay in the browser for later postbacks, so the 9-to-7-day range remains
        ' while the number and item filters change. No row is cancelled or has an expiry, hence
        ' 0,0,2.
        _browser.PostBack(Prefix & "btnShow", Prefix & "txtFrmDate", Today(-9), Prefix & "txtToDate", Today(-7))
        Assert.Equal({last, first}, _browser.Serials())
        Assert.Equal("0,0,2", _browser.Counts())

        _browser.PostBack(Prefix & "btnShow", Prefix & "txtQutationId", "2")
        Assert.Equal({last}, _browser.Serials())

        ' The number is cleared. The other PARA500 row, 10 days back, lies outside the kept range.
        _browser.PostBack(Prefix & "btnShow", Prefix & "txtQutationId", "", Prefix & "hdnItemcode", "PARA500")
        Assert.Equal({first}, _browser.Serials())
    End Sub

    <Fact>
    Public Sub SummaryFiltersListTheirRowsAndKeepTheCounts()
        Dim counter As String = NewCounter()
        Dim canceled As Integer = AddQuotation(counter, 1, 0, cancel:="Y")
        Dim expired As Integer = AddQuotation(counter, 2, 0, expiry:=Date.Today.AddDays(-3))
        Dim open As Integer = AddQuotation(counter, 3, 0, expiry:=Date.Today)
        _browser.SignIn(counter)

        ' Summery is the radio group; its checked value picks the rows, while the counts stay
        ' those of all three rows.
        _browser.PostBack(Prefix & "btnShow", Prefix & "Summery", "radCanceled")
        Assert.Equal({canceled}, _browser.Serials())
        Assert.Equal("1,1,3", _browser.Counts())
        Assert.Contains("$('.Canceled').addClass('SummaryActive');", _browser.Html)

        _browser.PostBack(Prefix & "btnShow", Prefix & "Summery", "radExpired")
        Assert.Equal({expired}, _browser.Serials())
        Assert.Equal("1,1,3", _browser.Counts())
        Assert.Contains("$('.Expired').addClass('SummaryActive');", _browser.Html)

        _browser.PostBack(Prefix & "btnShow", Prefix & "Summery", "radTotal")
        Assert.Equal({open, expired, canceled}, _browser.Serials())
    End Sub

    <Fact>
    Public Sub BadFromDateIsLoggedAndShownAndTheTableIsStillSet()
        ' The log path is built from the test build's folder. Its length before the request lets
        ' the reader skip straight to the text this test causes.
        Dim log As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(ListBrowser).Assembly.CodeBase).LocalPath), "../../../../src/App_Data/Error.log")
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        _browser.SignIn(NewCounter())

        _browser.PostBack(Prefix & "btnShow", Prefix & "txtFrmDate", "2026-12-01")

        Assert.Contains("ShowError('Error','Failed to load List ');", _browser.Html)
        Assert.Contains("SetDatatable();", _browser.Html)
        Using reader As New StreamReader(log)
            reader.BaseStream.Seek(before, SeekOrigin.Begin)
            Assert.Contains("Exception: Invalid From Date", reader.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub CounterChangeListsTheOtherCountersRows()
        Dim counterA As String = NewCounter()
        Dim counterB As String = NewCounter()
        AddQuotation(counterA, 1, 0)
        Dim onB As Integer = AddQuotation(counterB, 2, 0, cancel:="Y")
        Dim olderOnB As Integer = AddQuotation(counterB, 3, 4)
        _browser.SignIn(counterA)

        ' The counter is sent as the event target's value and also in the master's txtStoreCounter
        ' field. The master's Page_Load copies that field into the session on a postback, before
        ' the change event runs.
        _browser.PostBack(Prefix & "btnCounterChange", Prefix & "btnCounterChange", counterB, "ctl00$txtStoreCounter", counterB)
        Assert.Equal({onB}, _browser.Serials())
        Assert.Equal("1,0,1", _browser.Counts())

        ' The session keeps counter B, so moving the from date 4 days back adds B's older row.
        _browser.PostBack(Prefix & "btnShow", Prefix & "txtFrmDate", Today(-4))
        Assert.Equal({onB, olderOnB}, _browser.Serials())
    End Sub
End Class
