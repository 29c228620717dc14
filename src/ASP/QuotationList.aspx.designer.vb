Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class pharmacystore_quotationlist_aspx
        Inherits Global.PharmacyStore_QuotationList

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/QuotationList.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(7) {}
                dependencies(0) = "~/PharmacyStore/QuotationList.aspx"
                dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
                dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/PharmacyStore/QuotationList.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 0, 920, True)
            __w.Write(Date.Today.ToString("dd MMM yyyy"))
            __w.Write("');" & vbCrLf & vbCrLf & "            $('#txtSelectedDate').val('")
            __w.Write(Date.Today.ToString("dd/MM/yyyy"))
            Me.WriteUTF8ResourceString(__w, 920, 1222, True)
            __w.Write(Session("StoreCounter"))
            Me.WriteUTF8ResourceString(__w, 2142, 330, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""top: 30px;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            Me.UpdateProgress1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "UpdateProgress1"
            __ctrl.AssociatedUpdatePanelID = "UpdatePanel2"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCounterChange() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.btnCounterChange = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnCounterChange"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidPoSlno() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidPoSlno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidPoSlno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan1() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.Span1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("From"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFrmDate() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtFrmDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtFrmDate', 'ddmmyyyy')")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
            __ctrl.ID = "txtFrmDate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.Span2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span2"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("To"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtToDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtToDate', 'ddmmyyyy')")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
            __ctrl.ID = "txtToDate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnShow = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnShow"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to view quotations")
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100px; height: 26px; margin-left: 6px;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.Value = "Search [Alt+R]"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtQutationId() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtQutationId = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.MaxLength = 6
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Enter")
            __ctrl.ID = "txtQutationId"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtItemSearch() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtItemSearch = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtItemSearch"
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search Item")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnItemcode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnItemcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnItemcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2472, 960, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(13, 12)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(2, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(3, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td title='")
            __ctrl.SetStaticString(4, "'>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(5, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td title='")
            __ctrl.SetStaticString(6, "'>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(7, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(8, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right;"">" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(9, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>&nbsp;</td>" & vbCrLf & "                                            <td>" & vbCrLf & vbCrLf & "                                               <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                                            <tr>" & vbCrLf & "                                            <td>" & vbCrLf & vbCrLf & vbCrLf & "                                                <div style='")
            __ctrl.SetStaticString(10, "'" & vbCrLf & "                                                    class=""LGShadow Legend ExpiredStatus Legend"">" & vbCrLf & "                                                    EX" & vbCrLf & "                                                </div>" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                <div style='")
            __ctrl.SetStaticString(11, "'" & vbCrLf & "                                                    class=""LGShadow CanceledStatus Legend"">" & vbCrLf & "                                                    CL" & vbCrLf & "                                                </div>" & vbCrLf & "                                                </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                </table>" & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                <img style=""width: 18px; height: 18px; padding: 0px; margin-top: 1px;"" src=""../img/Edit.png""" & vbCrLf & "                                                    class=""NewButton EditButton"" title=""Click to edit Quotation"" data-qslno='")
            __ctrl.SetStaticString(12, "' />" & vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control6
            Return __ctrl
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("QU_NO"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(2, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("QUD_DATE")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SUC_NAME"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(Me.TrimString(Container.DataItem("SUC_NAME")), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("QUC_DESC"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(Me.TrimString(Container.DataItem("QUC_DESC")), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(7, Convert.ToString(Me.DateCheck(Container.DataItem("QUD_EXPIRY")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, Convert.ToString(Me.RoundAmount(Container.DataItem("QUN_AMOUNT")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, Convert.ToString(IIf(Container.DataItem("Expiry") = "Y", "display: block;", "display:none;"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(10, Convert.ToString(IIf(Container.DataItem("QUC_CANCEL") = "Y", "display:block;", "display:none;"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(11, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("QUC_slno"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control6())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </tbody> </table>" & vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptQuotation() As Repeater
            Dim __ctrl As New Repeater()
            Me.rptQuotation = __ctrl
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            __ctrl.ID = "rptQuotation"
            __ctrl.Visible = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivRpt() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divRpt = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divRpt"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: auto; box-sizing: border-box; display:flex; ")
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlrptQuotation())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivCanceled() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.DivCanceled = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Canceled")
            __ctrl.ID = "DivCanceled"
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradCanceled() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.radCanceled = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radCanceled"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivExpired() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.DivExpired = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Expired")
            __ctrl.ID = "DivExpired"
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradExpired() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.radExpired = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radExpired"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivtotal() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divtotal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Total")
            __ctrl.ID = "divtotal"
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradTotal() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.radTotal = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radTotal"
            __ctrl.Checked = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnVip() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.SpnVip = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "SpnVip"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("- Expired"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan3() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.Span3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span3"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("- Cancelled"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNew() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnNew = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: -33px;margin-top: -1px;height: 28px;")
            __ctrl.ID = "btnNew"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to add new quotation")
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "N")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventNew")
            __ctrl.Value = "Add New [Alt+N]"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControlbtnCounterChange())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControlhidPoSlno())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""DivSerach"" style=""position: absolute; margin-left: 274px; margin-top: -37px; width: auto;"">" & vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlSpan1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControltxtFrmDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlSpan2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControltxtToDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlbtnShow())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3432, 122, True))
            parser.AddParsedSubObject(Me.__BuildControltxtQutationId())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Item wise search" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControltxtItemSearch())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3554, 114, True))
            parser.AddParsedSubObject(Me.__BuildControlhdnItemcode())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3668, 64, True))
            parser.AddParsedSubObject(Me.__BuildControldivRpt())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3732, 124, True))
            parser.AddParsedSubObject(Me.__BuildControlDivCanceled())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Canceled'>" & vbCrLf & "                        Cancelled Quotations" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlradCanceled())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class='SummaryMain'>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlDivExpired())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Expired'>" & vbCrLf & "                        Expired Quotations" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlradExpired())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivTot"" class='SummaryMain'>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControldivtotal())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Total'>" & vbCrLf & "                        <b class='DocName'>Total Quotations</b>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlradTotal())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3856, 156, True))
            parser.AddParsedSubObject(Me.__BuildControlSpnVip())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4012, 94, True))
            parser.AddParsedSubObject(Me.__BuildControlSpan3())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div style=""float:right; margin-right: 20px;"">" & vbCrLf & "                    <span class=""FLR"">" & vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlbtnNew())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </span>" & vbCrLf & "                    </div>" & vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.UpdatePanel2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            __ctrl.ID = "UpdatePanel2"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4106, 34, True))
            parser.AddParsedSubObject(Me.__BuildControlUpdateProgress1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(Me.__BuildControlUpdatePanel2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_quotationlist_aspx)
            __ctrl.Title = ""
            __ctrl.EnableEventValidation = False
            __ctrl.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -472705063
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
