' Lists pharmacy store quotations for the session's store counter, filtered by a date range,
' quotation id and item code, and binds them to a repeater. Page_Load checks the session, and on
' first load it sets both dates to today, loads the user's rights into ViewState and fills the
' repeater. The Show button and a counter change run the fill again. During binding the markup
' calls CheckRight, TrimString, RoundAmount and DateCheck, so the rights must already be in
' ViewState. The summary counts always come from the unfiltered result.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text
Imports System.Net.Mail
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Globalization
Imports System.Collections.Generic

Imports CoreUtil

Partial Public Class PharmacyStore_QuotationList
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Supplies both the quotation list and the decimal-place setting used by RoundAmount.
    ''' </summary>
    Private objBLL As New PharmacyStoreBLL()
    Private _genFn As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFn.CheckSession()
        If Not Page.IsPostBack Then
            ' Uses the same dd/MM/yyyy pattern that FillRepeater parses, so the first load shows
            ' only today's quotations.
            txtToDate.Value = Date.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtFrmDate.Value = Date.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

            ' LoadRights must come first because binding calls CheckRight, which reads
            ' ViewState("Rights").
            LoadRights()
            FillRepeater()
        End If
    End Sub


    Private Sub LoadRights()
        Dim objMenuBLL As New MenuBLL
        Dim _dtblRights As New DataTable
        ' The table is kept in ViewState so CheckRight can use it on later postbacks without
        ' querying again.
        _dtblRights = objMenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "PS", "S", "")
        ViewState("Rights") = _dtblRights

        Dim objLabParam As New LABParameterSettingDTO
        Dim sbJs As New StringBuilder
        Dim strJs As String = ""

        _genFn.CheckSession()

    End Sub

    ''' <summary>
    ''' Returns an inline style attribute for a row's action button, where Type picks which
    ''' CMENU_UNIQUEID right to look for. A visible button gets "cursor: pointer" and a hidden one
    ''' gets "display:none". For example, "AC" with the right present, data DBNull, Cancel "N",
    ''' Close "N" and expiry "Valid " gives the visible style.
    ''' </summary>
    Protected Function CheckRight(ByVal Type As String, ByVal data As Object, Optional ByVal Cancel As Char = "N"c, Optional ByVal Close As Char = "N"c, Optional ByVal expiry As Object = "") As String
        Dim _dtblRights As New DataTable
        _dtblRights = ViewState("Rights")
        Dim Right As String
        ' With an empty rights table every button type is hidden.
        If _dtblRights.Rows.Count > 0 Then
            Select Case Type
                Case "AC"
                    If (_dtblRights.Select("CMENU_UNIQUEID='ALLOW_CONFIRM_PO'").Count > 0) Then
                        ' For "AC", a non-null data value hides the button whatever the other
                        ' flags are.
                        If IsDBNull(data) Then
                            If Cancel = "Y" Then
                                Right = "style='float: left; z-index:10;display:none;'"
                            ElseIf Close = "Y" Then
                                Right = "style='float: left; z-index: 10;display:none;'"
                            ElseIf IsDBNull(expiry) Then
                                Right = "style='float: left; z-index: 10;display:none;'"
                            ElseIf (expiry.Trim() = "Expired") Then
                                Right = "style='float: left; z-index: 10;display:none;'"
                            Else
                                Right = "style='float: left; z-index: 10;cursor: pointer; '"
                            End If
                        Else
                            Right = "style='float: left; z-index: 10;display:none;'"
                        End If
                    Else
                        Right = "style='float: left; z-index: 10;display:none;'"
                    End If
                Case "PC"
                    ' "PC" ignores data and depends only on the cancel, close and expiry flags.
                    If (_dtblRights.Select("CMENU_UNIQUEID='ALLOW_DELETE_PO'").Count > 0) Then
                        If Cancel = "Y" Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        ElseIf Close = "Y" Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        ElseIf IsDBNull(expiry) Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        ElseIf (expiry.Trim() = "Expired") Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        Else
                            Right = "style='float: left; z-index: 10;cursor: pointer; '"
                        End If

                    Else
                        Right = "style='float: left; z-index: 10;display:none;'"
                    End If
                Case "AV"
                    If (_dtblRights.Select("CMENU_UNIQUEID='ALLOW_VIEW_CONFIRMED_PO'").Count > 0) Then
                        ' "AV" is the opposite of "AC" on data: it shows only when data is not
                        ' null.
                        If IsDBNull(data) Then
                            Right = "style='float: left; z-index: 10;display:none'"
                        ElseIf Cancel = "Y" Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        ElseIf Close = "Y" Then
                            Right = "style='float: left; z-index: 10;display:none;'"
                        Else
                            Right = "style='float: left; z-index: 10;cursor: pointer; '"
                        End If
                    Else
                        Right = "style='float: left; z-index: 10;display:none'"
                    End If
                Case "AE"
                    If (_dtblRights.Select("CMENU_UNIQUEID='ALLOW_EDIT_PO'").Count > 0) Then
                        ' "AE" shows when data is DBNull, while "AA" below shows only when it is
                        ' not, so at most one of the two is visible per row.
                        If IsDBNull(data) Then
                            Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;'"

                        Else
                            Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"
                        End If

                    Else
                        Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"
                    End If
                Case "AA"

                    If (_dtblRights.Select("CMENU_UNIQUEID='ALLOW_AMEND_PO'").Count > 0) Then
                        If IsDBNull(data) Then
                            Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"

                        Else
                            Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;'"
                        End If

                    Else
                        Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"
                    End If
            End Select

        Else
            Select Case Type
                Case "PC"
                    Right = "style='float: left; z-index: 10;display:none;'"
                Case "AC"
                    Right = "style='float: left; z-index: 10;display:none;'"
                Case "AV"
                    Right = "style='float: left; z-index:10;display:none'"
                Case "AE"
                    Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"
                Case "AA"
                    Right = "style='padding: 0px;margin-top: 1px;margin-bottom: 1px; margin-right: 6px;display:none;'"
            End Select
        End If


        Return Right
    End Function

    ''' <summary>
    ''' Returns "" for DBNull. The length test uses the trimmed text, but the cut is taken from the
    ''' untrimmed text. For example, "  ABCDEFGHIJKLMNOPQ" (17 characters once trimmed) gives its
    ''' first 16 characters, leading spaces included. Shorter values come back unchanged and
    ''' untrimmed.
    ''' </summary>
    Protected Function TrimString(ByVal Val As Object) As String
        If IsDBNull(Val) Then
            Return ""
        ElseIf Val.ToString.Trim.Length > 16 Then
            Return Val.ToString.Substring(0, 16)
        Else
            Return Val
        End If
    End Function

    Protected Function RoundAmount(ByVal Input As Object) As String
        Dim Dec As Integer = 2
        ' Replaces the default of 2 on every call. For example, 1234.5 with 2 places formats as
        ' "1,234.50" under a culture that uses comma grouping.
        Dec = objBLL.GetHospitalParam()
        RoundAmount = FormatNumber(CDbl(Input), Dec)
        Return RoundAmount
    End Function
    Private Sub FillRepeater()
        Try
            Dim _Dtbl As New DataTable
            Dim FromDate As DateTime
            Dim ToDate As DateTime
            ' An unparsable date throws and is caught below. The error is logged and shown, and
            ' the repeater and the counts keep their earlier values.
            If _genFn.ConvertToDate(txtFrmDate.Value.Trim, FromDate, "dd/MM/yyyy") = False Then
                Throw New Exception("Invalid From Date")
            End If
            If _genFn.ConvertToDate(txtToDate.Value.Trim, ToDate, "dd/MM/yyyy") = False Then
                Throw New Exception("Invalid To Date")
            End If
            _Dtbl = objBLL.GetQutationList(Session("StoreCounter"), FromDate, ToDate, txtQutationId.Value.Trim, hdnItemcode.Value.Trim)
            Dim str As String = ""
            ' An empty str makes Select return every row, only sorted. If both radios are checked,
            ' the later Expiry filter wins.
            If radCanceled.Checked Then
                str = " QUC_CANCEL='Y'"
                ' Highlights the matching summary tile on the client.
                _genFn.RunScript(Me, " $('.Canceled').addClass('SummaryActive');", True)
            End If

            If radExpired.Checked Then
                str = " Expiry='Y'"
                _genFn.RunScript(Me, " $('.Expired').addClass('SummaryActive');", True)
            End If

            ' Sorts newest date first, then by quotation number descending within a date, and
            ' binds the resulting DataRow array.
            rptQuotation.DataSource = _Dtbl.Select(str, "QUD_DATE DESC,QU_NO DESC")
            rptQuotation.DataBind()

            ' Counts come from the full table, so they do not change when a radio filter is
            ' active.
            DivCanceled.InnerText = _Dtbl.Select("QUC_CANCEL='Y'").Count
            DivExpired.InnerText = _Dtbl.Select("Expiry='Y'").Count
            divtotal.InnerText = _Dtbl.Rows.Count

        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally
            ' Runs whether the load succeeded or failed, so the client table setup always happens.
            _genFn.RunScript(Me, "SetDatatable();", True)


        End Try
    End Sub


    Protected Sub btnShow_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnShow.ServerClick
        FillRepeater()

    End Sub
    ''' <summary>
    ''' Rights are reloaded as well, then the list is fetched again for the Session("StoreCounter")
    ''' value.
    ''' </summary>
    Protected Sub btnCounterChange_ServerChange(ByVal sender As Object, ByVal e As EventArgs) Handles btnCounterChange.ServerChange
        LoadRights()
        FillRepeater()
    End Sub

    ''' <summary>
    ''' DBNull gives an empty cell. Any other value is formatted as dd/MM/yyyy.
    ''' </summary>
    Protected Function DateCheck(ByVal Data As Object) As String
        If IsDBNull(Data) Then
            Return ""
        End If
        Return _genFn.GetDateString(Data, "dd/MM/yyyy")
    End Function
End Class
