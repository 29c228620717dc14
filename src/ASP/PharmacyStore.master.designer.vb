Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class pharmacystore_pharmacystore_master
        Inherits Global.PharmacyStore_PharmacyStore

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/PharmacyStore.master"
            Me.ContentPlaceHolders.Add("masterhead")
            Me.ContentPlaceHolders.Add("doctorcontentplaceholder")
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolder(ByVal id As String) As ContentPlaceHolder
            Dim __ctrl As New ContentPlaceHolder()
            __ctrl.ID = id
            If Me.ContentTemplates.Contains(id) Then
                Me.InstantiateInContentPlaceHolder(__ctrl, CType(Me.ContentTemplates(id), ITemplate))
            End If
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            __ctrl.ID = "Head1"
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <meta charset=""utf-8"" />" & vbCrLf & "    <script src=""../node_modules/jquery/dist/jquery.min.js""></script>" & vbCrLf & "    "))
            Me.Masterhead = Me.__BuildControlPlaceHolder("Masterhead")
            parser.AddParsedSubObject(Me.Masterhead)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStoreCounter() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtStoreCounter = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtStoreCounter"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Store counter")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            __ctrl.ID = "form1"
            Dim parser As IParserAccessor = __ctrl
            Me.ScriptManager1 = New ScriptManager()
            Me.ScriptManager1.ID = "ScriptManager1"
            parser.AddParsedSubObject(Me.ScriptManager1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divHeader"">Pharmacy Store &middot; <span id=""spnToday""></span>" & vbCrLf & "        <input type=""hidden"" id=""txtSelectedDate"" /> &middot; Store counter "))
            parser.AddParsedSubObject(Me.__BuildControltxtStoreCounter())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Me.DoctorContentPlaceHolder = Me.__BuildControlPlaceHolder("DoctorContentPlaceHolder")
            parser.AddParsedSubObject(Me.DoctorContentPlaceHolder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_pharmacystore_master)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlHead1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
