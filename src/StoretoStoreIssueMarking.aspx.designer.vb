Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_storetostoreissuemarking_aspx
        Inherits Global.PharmacyStore_StoretoStoreIssueMarking

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/StoretoStoreIssueMarking.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PharmacyStore/StoretoStoreIssueMarking.aspx"
                dependencies(1) = "~/PharmacyStore/StoretoStoreIssueMarking.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Return New HtmlTitle()
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 349, True))
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(349, 4372, True))
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divNormalMessage"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4721, 1204, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        <tr onclick=""PopupDetails(this);"">" & vbCrLf & "                            <td style=""width: 5%;"">" & vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 20%;"">" & vbCrLf & "                                ")
            literal.SetStaticString(2, vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(container.DataItem("IssueNo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidReqNo"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control13
            Return hidden
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("ReqNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 25%;"">" & vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 25%;"">" & vbCrLf & "                                ")
            literal.SetStaticString(2, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 25%;"">" & vbCrLf & "                                ")
            literal.SetStaticString(3, vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, New GenFunction().GetDateString(CDate(container.DataItem("SID_DATE")), "dd/MM/yyyy"))
            literal.SetDataBoundString(1, Convert.ToString(container.DataItem("SIC_ISSUEDBY"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(container.DataItem("SIC_RECVDBY"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControl__control13())
            parser.AddParsedSubObject(__BuildControl__control14())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptItemDetails() As Repeater
            Dim rpt As New Repeater()
            RptItemDetails = rpt
            rpt.TemplateControl = Me
            rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
            rpt.ID = "RptItemDetails"
            Return rpt
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv_Table_Detl() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Div_Table_Detl = div
            div.TemplateControl = Me
            div.ID = "Div_Table_Detl"
            CType(div, IAttributeAccessor).SetAttribute("style", "display: none; width: 100%; height: 100%;overflow: hidden;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <iframe id=""LoadChild"" style=""width: 100%; height: 100%; overflow: hidden;border:1px solid lightgray;box-sizing:border-box; /*border: none;*/"">" & vbCrLf & "                    </iframe>" & vbCrLf & "                "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnSave() As Button
            Dim btn As New Button()
            BtnSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "BtnSave"
            btn.Text = " Save "
            btn.CssClass = "NewButton"
            CType(btn, IAttributeAccessor).SetAttribute("Style", vbCrLf & "                        height: 30px; width: 100px; display: none;")
            btn.TabIndex = 4
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnReloadRepeter() As HtmlInputButton
            Dim btn As New HtmlInputButton()
            btnReloadRepeter = btn
            btn.TemplateControl = Me
            CType(btn, IAttributeAccessor).SetAttribute("type", "button")
            btn.ID = "btnReloadRepeter"
            CType(btn, IAttributeAccessor).SetAttribute("style", "display:none;")
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal ctrl As Control)
            Dim rpt As Repeater
            Dim div As HtmlGenericControl
            Dim saveButton As Button
            Dim reloadButton As HtmlInputButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5925, 779, True))
            rpt = __BuildControlRptItemDetails()
            parser.AddParsedSubObject(rpt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                 " & vbCrLf & vbCrLf & "                <div class=""Clear"">" & vbCrLf & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
            div = __BuildControlDiv_Table_Detl()
            parser.AddParsedSubObject(div)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6704, 326, True))
            saveButton = __BuildControlBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7030, 277, True))
            reloadButton = __BuildControlbtnReloadRepeter()
            parser.AddParsedSubObject(reloadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                </tr>" & vbCrLf & "                </table>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            panel.ID = "UpdatePanel1"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height:100%;")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim frm As New HtmlForm()
            form1 = frm
            frm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = frm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "        "))
            progress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & vbCrLf & "        </div>" & vbCrLf & "        "))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    " & vbCrLf & "    " & vbCrLf & "    "))
            Return frm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As pharmacystore_storetostoreissuemarking_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim frm As HtmlForm
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            frm = __BuildControlform1()
            parser.AddParsedSubObject(frm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1647551067
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
