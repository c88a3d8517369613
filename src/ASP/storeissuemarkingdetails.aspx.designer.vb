Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class indent_storeissuemarkingdetails_aspx
        Inherits Global.Indent_StoreIssueMarkingDetails
        Implements Global.System.Web.SessionState.IRequiresSessionState

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Indent/StoreIssueMarkingDetails.aspx"
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildPageTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Return title
        End Function

        Private Function BuildEmrStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildEmrPatientRecordLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildNsStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildJQueryUiLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        Private Function BuildPaginationLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = BuildPageTitle()
            Dim emrStyleLink, emrPatientRecordLink, nsStyleLink, jQueryUiLink, paginationLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            emrStyleLink = BuildEmrStyleLink()
            parser.AddParsedSubObject(emrStyleLink)
            emrPatientRecordLink = BuildEmrPatientRecordLink()
            parser.AddParsedSubObject(emrPatientRecordLink)
            nsStyleLink = BuildNsStyleLink()
            parser.AddParsedSubObject(nsStyleLink)
            jQueryUiLink = BuildJQueryUiLink()
            parser.AddParsedSubObject(jQueryUiLink)
            paginationLink = BuildPaginationLink()
            parser.AddParsedSubObject(paginationLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"" src=""StoreIssueMarkingDetails.js"">" & vbCrLf &
                "</script>" & vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "        #head" & vbCrLf &
                "        {" & vbCrLf &
                "            padding-top: 1%;" & vbCrLf &
                "            height: 37px;" & vbCrLf &
                "        }" & vbCrLf &
                "        " & vbCrLf &
                "        .LGBorder" & vbCrLf &
                "        {" & vbCrLf &
                "            border: solid 1px #95A0AA;" & vbCrLf &
                "            border-collapse: collapse;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style>" & vbCrLf))
            Return head
        End Function

        Private Function BuildScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        Private Sub BuildLoadMessageTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        Private Function BuildDivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildLoadMessageTemplate))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        Private Function BuildIssueNoLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl("Issue #"))
            Return label
        End Function

        Private Function BuildTxtReqno() As TextBox
            Dim textBox As New TextBox()
            txtReqno = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtReqno"
            textBox.ReadOnly = True
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: left;")
            textBox.CssClass = "DisblnTxtBx"
            Return textBox
        End Function

        Private Function BuildIssuedDateLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl("Issued Date "))
            Return label
        End Function

        Private Function BuildTxtIssuedate() As TextBox
            Dim textBox As New TextBox()
            txtIssuedate = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIssuedate"
            textBox.ReadOnly = True
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: left;")
            textBox.CssClass = "DisblnTxtBx"
            Return textBox
        End Function

        Private Function BuildIssuedByLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl("Issued By "))
            Return label
        End Function

        Private Function BuildTxtIssuedBy() As TextBox
            Dim textBox As New TextBox()
            txtIssuedBy = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIssuedBy"
            textBox.ReadOnly = True
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: left;")
            textBox.CssClass = "DisblnTxtBx2"
            Return textBox
        End Function

        Private Function BuildIssuedStoreLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl("Issued Store "))
            Return label
        End Function

        Private Function BuildTxtIssuedstoe() As TextBox
            Dim textBox As New TextBox()
            txtIssuedstoe = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIssuedstoe"
            textBox.ReadOnly = True
            CType(textBox, IAttributeAccessor).SetAttribute("Style", "text-align: left;")
            textBox.CssClass = "DisblnTxtBx2"
            Return textBox
        End Function

        Private Sub BuildItemHeaderTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <table style=""table-layout: fixed; width: 100%;margin-top:1%"" cellpadding=""0"" cellspacing=""0""" & vbCrLf &
                "                        >" & vbCrLf &
                "                    "))
        End Sub

        Private Function BuildSlnoLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <tr >" & vbCrLf & "                        <td style=""width: 5%;text-align:left;"">" & vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 8%;text-align:left;"">" & vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf SlnoLiteral_DataBinding
            Return literal
        End Function

        Public Sub SlnoLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("Slno"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildItcAliasLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblItcDesc"
            AddHandler label.DataBinding, AddressOf ItcAliasLabel_DataBinding
            Return label
        End Function

        Public Sub ItcAliasLabel_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim label As Label = DirectCast(sender, Label)
            item = DirectCast(label.BindingContainer, RepeaterItem)
            label.Text = Convert.ToString(item.DataItem("ITC_ALIAS"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildItcDescLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf ItcDescLiteral_DataBinding
            Return literal
        End Function

        Public Sub ItcDescLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("ITC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildHdnItcDesc() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnItcDesc"
            AddHandler hidden.DataBinding, AddressOf HdnItcDesc_DataBinding
            Return hidden
        End Function

        Public Sub HdnItcDesc_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = StrConv(CStr(item.DataItem("ITC_DESC")), VbStrConv.ProperCase)
        End Sub

        Private Function BuildHidItCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItCode"
            AddHandler hidden.DataBinding, AddressOf HidItCode_DataBinding
            Return hidden
        End Function

        Public Sub HidItCode_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.DataItem("IT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildHidSicSlno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSicSlno"
            AddHandler hidden.DataBinding, AddressOf HidSicSlno_DataBinding
            Return hidden
        End Function

        Public Sub HidSicSlno_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.DataItem("SIC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildTd1() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td1"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 16%;text-align:left;white-space:initial;")
            Dim descLiteral As DataBoundLiteralControl = BuildItcDescLiteral()
            Dim descHidden, itCodeHidden, sicSlnoHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(descLiteral)
            descHidden = BuildHdnItcDesc()
            parser.AddParsedSubObject(descHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            itCodeHidden = BuildHidItCode()
            parser.AddParsedSubObject(itCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            sicSlnoHidden = BuildHidSicSlno()
            parser.AddParsedSubObject(sicSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return cell
        End Function

        Private Function BuildMccDescLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf MccDescLiteral_DataBinding
            Return literal
        End Function

        Public Sub MccDescLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("MCC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildTd2() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td2"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 16%;text-align:left;white-space:initial;")
            Dim literal As DataBoundLiteralControl = BuildMccDescLiteral()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        Private Function BuildBatchNoLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf BatchNoLiteral_DataBinding
            Return literal
        End Function

        Public Sub BatchNoLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildTd3() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td3"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 14%;text-align:left;")
            Dim literal As DataBoundLiteralControl = BuildBatchNoLiteral()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        Private Function BuildExpDateLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf ExpDateLiteral_DataBinding
            Return literal
        End Function

        Public Sub ExpDateLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("ITD_EXPDATE"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildTd4() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td4"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;text-align:left;")
            Dim literal As DataBoundLiteralControl = BuildExpDateLiteral()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        Private Function BuildQtyLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf QtyLiteral_DataBinding
            Return literal
        End Function

        Public Sub QtyLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            item = DirectCast(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("SIN_QTY"), CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildTd5() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td5"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 3%;text-align:right;")
            Dim literal As DataBoundLiteralControl = BuildQtyLiteral()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        Private Function BuildMrpLabel() As Label
            Dim label As New Label()
            label.ApplyStyleSheetSkin(Me)
            label.ID = "ITN_MRP"
            CType(label, IAttributeAccessor).SetAttribute("Style", "width: 93%; text-align: right;")
            AddHandler label.DataBinding, AddressOf MrpLabel_DataBinding
            Return label
        End Function

        Public Sub MrpLabel_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim label As Label = DirectCast(sender, Label)
            item = DirectCast(label.BindingContainer, RepeaterItem)
            label.Text = Convert.ToString(item.DataItem("ITN_MRP"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildTd6() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "Td6"
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;text-align:right;padding-left:2%;")
            Dim mrpLabel As Label
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      " & vbCrLf & vbCrLf & " "))
            mrpLabel = BuildMrpLabel()
            parser.AddParsedSubObject(mrpLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                        "))
            Return cell
        End Function

        Private Function BuildChkMarkChild() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(checkBox, IAttributeAccessor).SetAttribute("style", "margin-left:50px")
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "childcheck")
            checkBox.ID = "chkmarkchild"
            Return checkBox
        End Function

        Private Function BuildHidDocType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDocType"
            AddHandler hidden.DataBinding, AddressOf HidDocType_DataBinding
            Return hidden
        End Function

        Public Sub HidDocType_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.DataItem("itc_doctype"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildHidDocNo() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDocNo"
            AddHandler hidden.DataBinding, AddressOf HidDocNo_DataBinding
            Return hidden
        End Function

        Public Sub HidDocNo_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.DataItem("itc_docno"), CultureInfo.CurrentCulture)
        End Sub

        Private Function BuildHidItcSlno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItcSlno"
            AddHandler hidden.DataBinding, AddressOf HidItcSlno_DataBinding
            Return hidden
        End Function

        Public Sub HidItcSlno_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim item As RepeaterItem
            Dim hidden As HtmlInputHidden = DirectCast(sender, HtmlInputHidden)
            item = DirectCast(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(item.DataItem("itc_slno"), CultureInfo.CurrentCulture)
        End Sub

        Private Sub BuildItemTemplate(ByVal container As Control)
            Dim slnoLiteral As DataBoundLiteralControl = BuildSlnoLiteral()
            Dim docTypeHidden, docNoHidden, itcSlnoHidden As HtmlInputHidden
            Dim aliasLabel As Label
            Dim td1Cell, td2Cell, td3Cell, td4Cell, td5Cell, td6Cell As HtmlTableCell
            Dim markCheckBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(slnoLiteral)
            aliasLabel = BuildItcAliasLabel()
            parser.AddParsedSubObject(aliasLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        "))
            td1Cell = BuildTd1()
            parser.AddParsedSubObject(td1Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            td2Cell = BuildTd2()
            parser.AddParsedSubObject(td2Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            td3Cell = BuildTd3()
            parser.AddParsedSubObject(td3Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            td4Cell = BuildTd4()
            parser.AddParsedSubObject(td4Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            td5Cell = BuildTd5()
            parser.AddParsedSubObject(td5Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            td6Cell = BuildTd6()
            parser.AddParsedSubObject(td6Cell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <td style=""width: 14%;"">" & vbCrLf & "                            "))
            markCheckBox = BuildChkMarkChild()
            parser.AddParsedSubObject(markCheckBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            docTypeHidden = BuildHidDocType()
            parser.AddParsedSubObject(docTypeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            docNoHidden = BuildHidDocNo()
            parser.AddParsedSubObject(docNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            itcSlnoHidden = BuildHidItcSlno()
            parser.AddParsedSubObject(itcSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                "))
        End Sub

        Private Sub BuildItemFooterTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                "))
        End Sub

        Private Function BuildRptChildItemDetails() As Repeater
            Dim itemRepeater As New Repeater()
            RptChildItemDetails = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildItemHeaderTemplate))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildItemTemplate))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildItemFooterTemplate))
            itemRepeater.ID = "RptChildItemDetails"
            Return itemRepeater
        End Function

        Private Function BuildBtnSave() As Button
            Dim saveButton As New Button()
            BtnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "BtnSave"
            saveButton.Text = "Save"
            saveButton.CssClass = "NewButton"
            CType(saveButton, IAttributeAccessor).SetAttribute("Style", "padding: 5px;" & vbCrLf & "                    height: 37px; width: 100px;")
            saveButton.TabIndex = 4
            Return saveButton
        End Function

        Private Sub BuildUpdatePanelContent(ByVal container As Control)
            Dim issueNoLabel As Label
            Dim saveButton As Button
            Dim reqnoTextBox As TextBox
            Dim issuedDateLabel As Label
            Dim issuedateTextBox As TextBox
            Dim issuedByLabel As Label
            Dim issuedByTextBox As TextBox
            Dim issuedStoreLabel As Label
            Dim issuedStoreTextBox As TextBox
            Dim itemRepeater As Repeater
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          " & vbCrLf & "        " & vbCrLf & "            <div class=""subHeader LGBorder"">" & vbCrLf & "                <table width=""100%"" cellspacing=""0"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td >" & vbCrLf & "                            "))
            issueNoLabel = BuildIssueNoLabel()
            parser.AddParsedSubObject(issueNoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            reqnoTextBox = BuildTxtReqno()
            parser.AddParsedSubObject(reqnoTextBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td >" & vbCrLf & "                            "))
            issuedDateLabel = BuildIssuedDateLabel()
            parser.AddParsedSubObject(issuedDateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            issuedateTextBox = BuildTxtIssuedate()
            parser.AddParsedSubObject(issuedateTextBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td >" & vbCrLf & "                            "))
            issuedByLabel = BuildIssuedByLabel()
            parser.AddParsedSubObject(issuedByLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            issuedByTextBox = BuildTxtIssuedBy()
            parser.AddParsedSubObject(issuedByTextBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td >" & vbCrLf & "                            "))
            issuedStoreLabel = BuildIssuedStoreLabel()
            parser.AddParsedSubObject(issuedStoreLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            issuedStoreTextBox = BuildTxtIssuedstoe()
            parser.AddParsedSubObject(issuedStoreTextBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "          " & vbCrLf & "            "))
            itemRepeater = BuildRptChildItemDetails()
            parser.AddParsedSubObject(itemRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            saveButton = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        Private Function BuildUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildUpdatePanelContent))
            panel.ID = "UpdatePanel1"
            Return panel
        End Function

        Private Function BuildForm1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = BuildScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progress = BuildDivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "         <div id=""divErrorMessage"">" & vbCrLf & "    </div>" & vbCrLf & "      " & vbCrLf & vbCrLf & vbCrLf & "           <div id=""SummaryDiv"" style="" width: 100%; margin-top: 1px; box-sizing: border-box;"">" & vbCrLf & "    "))
            panel = BuildUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "              " & vbCrLf & "    "))
            Return pageForm
        End Function

        Private Sub BuildControlTree(ByVal container As indent_storeissuemarkingdetails_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim pageForm As HtmlForm
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = BuildHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body style=""overflow:hidden;"">" & vbCrLf & "    "))
            pageForm = BuildForm1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 1436235359
        End Function
    End Class
End Namespace
