Imports Cylaza.Mediware.CAS.Core
Imports Xunit

''' <summary>
''' The data layer's rules: the quotation list's filters and columns, and the rights query.
''' </summary>
Public Class QuotationDataTests
    Private ReadOnly _bll As New PharmacyStoreBLL()

    ''' <summary>
    ''' Offsets count days back from today, so the larger one is the earlier bound: List(counter, 5,
    ''' 2) asks for today-5 through today-2. The empty defaults switch the number and item filters
    ''' off, since the query compares each with ''.
    ''' </summary>
    Private Function List(ByVal counter As String, ByVal fromDaysAgo As Integer, ByVal toDaysAgo As Integer, Optional ByVal number As String = "", Optional ByVal itemCode As String = "") As DataTable
        Return _bll.GetQutationList(counter, Date.Today.AddDays(-fromDaysAgo), Date.Today.AddDays(-toDaysAgo), number, itemCode)
    End Function

    ''' <summary>
    ''' Sorted ascending because the query sets no row order; the DataTable finds the quc_slno
    ''' column despite the different letter case.
    ''' </summary>
    Private Shared Function Serials(ByVal table As DataTable) As Integer()
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("QUC_slno"))).OrderBy(Function(serial) serial).ToArray()
    End Function

    <Fact>
    Public Sub DateRangeIncludesBothDaysOfTheCounterOnly()
        Dim counter As String = NewCounter()
        ' Rows sit 6, 5, 2 and 1 days back, with one more 3 days back on another counter; the
        ' 5-to-2 range must keep just the two boundary days, so BETWEEN includes both ends and the
        ' counter filter holds.
        AddQuotation(counter, 1, 6)
        Dim first As Integer = AddQuotation(counter, 2, 5)
        Dim last As Integer = AddQuotation(counter, 3, 2)
        AddQuotation(counter, 4, 1)
        AddQuotation(NewCounter(), 5, 3)

        Assert.Equal({first, last}, Serials(List(counter, 5, 2)))
    End Sub

    <Fact>
    Public Sub QuotationNumberAndItemCodeEachFilterWhenGiven()
        Dim counter As String = NewCounter()
        Dim withItem As Integer = AddQuotation(counter, 11, 0, itemCode:="ITM1")
        Dim other As Integer = AddQuotation(counter, 12, 0, itemCode:="ITM2")

        ' Number 12 is compared as text with qu_no, and ITM1 is found through the EXISTS on
        ' quotation_item. Number 11 with ITM2 finds nothing, because both filters must hold at
        ' once.
        Assert.Equal({withItem, other}, Serials(List(counter, 0, 0)))
        Assert.Equal({other}, Serials(List(counter, 0, 0, number:="12")))
        Assert.Equal({withItem}, Serials(List(counter, 0, 0, itemCode:="ITM1")))
        Assert.Empty(Serials(List(counter, 0, 0, number:="11", itemCode:="ITM2")))
    End Sub

    <Fact>
    Public Sub ExpiryIsYOnlyOnceTheExpiryDateHasPassedAndCancelIsKept()
        Dim counter As String = NewCounter()
        ' Yesterday's expiry is before CURRENT_DATE and gives Y. Today's is not strictly before
        ' it, and the third row's NULL expiry makes the comparison unknown, so both fall to ELSE
        ' and give N.
        AddQuotation(counter, 1, 0, expiry:=Date.Today.AddDays(-1), cancel:="Y")
        AddQuotation(counter, 2, 0, expiry:=Date.Today)
        AddQuotation(counter, 3, 0)
        Dim table As DataTable = List(counter, 0, 0)

        Assert.Equal("Y", table.Select("QU_NO = 1")(0)("Expiry"))
        Assert.Equal("N", table.Select("QU_NO = 2")(0)("Expiry"))
        Assert.Equal("N", table.Select("QU_NO = 3")(0)("Expiry"))
        Assert.Equal({1}, table.Select("QUC_CANCEL='Y'").Select(Function(row) CInt(row("QU_NO"))).ToArray())
    End Sub

    <Fact>
    Public Sub RightsAreTheUsersOwnForTheModuleAndType()
        Dim user As String = NewCounter()
        Dim insert As String = "INSERT INTO user_menu_rights VALUES (@p0, @p1, @p2, @p3, @p4)"
        Execute(insert, "H1", user, "PS", "S", "ALLOW_EDIT_PO")
        Execute(insert, "H1", user, "PS", "S", "ALLOW_AMEND_PO")
        Execute(insert, "H1", user, "LB", "S", "ALLOW_CONFIRM_PO")
        Execute(insert, "H1", user, "PS", "R", "ALLOW_DELETE_PO")
        Execute(insert, "H2", user, "PS", "S", "ALLOW_VIEW_CONFIRMED_PO")
        Execute(insert, "H1", NewCounter(), "PS", "S", "ALLOW_VIEW_CONFIRMED_PO")

        ' The query ignores the user name and page name. Of the six rows, one each differs in
        ' module, type, ho or user, which leaves the two PS/S rights.
        Dim rights As DataTable = New MenuBLL().GetUserMenuData("H1", user, "Tester", "PS", "S", "")

        Assert.Equal({"ALLOW_AMEND_PO", "ALLOW_EDIT_PO"}, rights.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("CMENU_UNIQUEID"))).OrderBy(Function(id) id).ToArray())
    End Sub
End Class
