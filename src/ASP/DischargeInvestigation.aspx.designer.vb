Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_dischargeinvestigation_aspx
        Inherits Global.EMR_DischargeInvestigation
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/DischargeInvestigation.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/DischargeInvestigation.aspx"
                dependencies(1) = "~/EMR/DischargeInvestigation.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim headTitle As New HtmlTitle()
            Dim parser As IParserAccessor = headTitle
            parser.AddParsedSubObject(New LiteralControl("Pending Procedure"))
            Return headTitle
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Me.Head1 = head
            head.ID = "Head1"
            Dim headTitle As HtmlTitle = Me.__BuildControl__control2()
            Dim link1, link2, link3, link4, link5 As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(headTitle)
            link1 = Me.__BuildControl__control3()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control4()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link5)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return head
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 695, True)
            parameterContainer.Controls(5).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 695, 3965, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Me.Request("CallFrom")))
            Me.WriteUTF8ResourceString(__w, 4660, 2208, True)
            __w.Write(Me.Session("usercode"))
            Me.WriteUTF8ResourceString(__w, 6868, 685, True)
            __w.Write(Me.Session("usercode"))
            Me.WriteUTF8ResourceString(__w, 7553, 2300, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            Me.ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divNormalMessage"">" & vbCrLf & "                        Processing.. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            Me.divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnremarks() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnremarks = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnremarks"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBmcSlno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnBmcSlno = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnBmcSlno"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPdCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnPdCode = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnPdCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdndocode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdndocode = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdndocode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDsslno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnDsslno = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnDsslno"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivTitle() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.divTitle = div
            div.ID = "divTitle"
            CType(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Discharge Investigation"))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOptCurrent() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            Me.OptCurrent = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("class", "OpHide")
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            radio.ID = "OptCurrent"
            radio.Checked = True
            radio.Name = "OptCurrent"
            CType(radio, IAttributeAccessor).SetAttribute("style", "")
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOptPeriod() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            Me.OptPeriod = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            radio.ID = "OptPeriod"
            radio.Name = "OptCurrent"
            CType(radio, IAttributeAccessor).SetAttribute("style", "")
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOptAll() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            Me.OptAll = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("class", "OpHide")
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            radio.ID = "OptAll"
            radio.Name = "OptCurrent"
            CType(radio, IAttributeAccessor).SetAttribute("style", "")
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFromDate() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.txtFromDate = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtFromDate"
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Date From")
            CType(input, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(input, IAttributeAccessor).SetAttribute("style", "  display: none;width:45%")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTxtToDate() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.TxtToDate = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "TxtToDate"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Date To")
            CType(input, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            input.MaxLength = 70
            CType(input, IAttributeAccessor).SetAttribute("style", " display: none;width:45%")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlButton
            Dim button As New HtmlButton()
            Me.btnSearch = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "submit")
            button.ID = "btnSearch"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("style", "")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "R")
            CType(button, IAttributeAccessor).SetAttribute("tabindex", "1")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Search [Alt+R]"))
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlButton
            Dim button As New HtmlButton()
            Me.btnClear = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnClear"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "c")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Clear [Alt+C]" & vbCrLf & "                    "))
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim optCurrentRadio, optPeriodRadio, optAllRadio As HtmlInputRadioButton
            Dim fromDateText, toDateText As HtmlInputText
            Dim searchButton, clearButton As HtmlButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              " & vbCrLf & "                    <div style=""width:100%"">" & vbCrLf & "                    <table style=""width:100%;font-size:12px"">" & vbCrLf & "                    <tr>" & vbCrLf & "                    <td style=""width:22%"">" & vbCrLf & "                    " & vbCrLf & "                        "))
            optCurrentRadio = Me.__BuildControlOptCurrent()
            parser.AddParsedSubObject(optCurrentRadio)
            parser.AddParsedSubObject(New LiteralControl("<label for=""OptCurrent"" class=""OpHide"" style="""">Current" & vbCrLf & "                                Admission</label>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width:15%"">" & vbCrLf & "                        "))
            optPeriodRadio = Me.__BuildControlOptPeriod()
            parser.AddParsedSubObject(optPeriodRadio)
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                            for=""OptPeriod""  style="""" >Period wise</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width:8%"">" & vbCrLf & "                        "))
            optAllRadio = Me.__BuildControlOptAll()
            parser.AddParsedSubObject(optAllRadio)
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                            for=""OptAll"" class=""OpHide"" style="""" >All</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width:28%"">" & vbCrLf & "                              "))
            fromDateText = Me.__BuildControltxtFromDate()
            parser.AddParsedSubObject(fromDateText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            toDateText = Me.__BuildControlTxtToDate()
            parser.AddParsedSubObject(toDateText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                       " & vbCrLf & "                  " & vbCrLf & "                  <td style=""width:27%"">" & vbCrLf & "               " & vbCrLf & "                    "))
            searchButton = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            clearButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                     </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                </div>" & vbCrLf & "         "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            panel.ID = "UpdatePanel1"
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional
            If TypeOf panel Is IAttributeAccessor Then CType(panel, IAttributeAccessor).SetAttribute("style", "width:100%")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAppSearch() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.AppSearch = div
            div.ID = "AppSearch"
            CType(div, IAttributeAccessor).SetAttribute("style", "background-color: #f1f1f1;padding: 5px;width: 100%;box-sizing: border-box;color:Black")
            CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder")
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "         "))
            panel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            checkBox.ID = "chkImphead"
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "ckImp")
            CType(checkBox, IAttributeAccessor).SetAttribute("style", "margin-right: 3px;")
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            checkBox.ID = "chkAll"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "ckAll")
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(checkBox, IAttributeAccessor).SetAttribute("style", "margin-right: 3px;")
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim importantHeadCheck, allCheck As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9853, 1675, True))
            importantHeadCheck = Me.__BuildControl__control12()
            parser.AddParsedSubObject(importantHeadCheck)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11528, 375, True))
            allCheck = Me.__BuildControl__control13()
            parser.AddParsedSubObject(allCheck)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11903, 359, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                        <tr class=""tr"">" & vbCrLf & "                                                            <td style=""text-align: center;white-space:initial;width:2%"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;white-space:initial;width:20%"">" & vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control15
            Return literal
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "LblPrdcDesc"
            CType(lbl, IAttributeAccessor).SetAttribute("Style", "white-space: pre-wrap;")
            AddHandler lbl.DataBinding, AddressOf Me.__DataBinding__control16
            Return lbl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(container.DataItem("pdc_desc"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            CType(lbl, IAttributeAccessor).SetAttribute("Style", "white-space: pre-wrap;")
            lbl.ID = "LblPrdcSubDesc"
            AddHandler lbl.DataBinding, AddressOf Me.__DataBinding__control17
            Return lbl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(container.DataItem("subdesc"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidBmcSlno"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control18
            Return hidden
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("bmc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidBmcCnt"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control19
            Return hidden
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("bmc_cnt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPdCode"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control20
            Return hidden
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPdCodeSub"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control21
            Return hidden
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("tsc_pdcodesub"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidTgnNo"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control22
            Return hidden
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("TGN_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidRepType"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control23
            Return hidden
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("pdc_reptype"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPgCode"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control24
            Return hidden
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("pg_code"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPdnOrder"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control25
            Return hidden
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("pdn_order"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPgcDesc"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control26
            Return hidden
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("pgc_desc"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPgcTestGroup"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control27
            Return hidden
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PGC_DESC_TESTGROUP"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidPgcTestGroupCode"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control28
            Return hidden
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PG_CODE_TestGroup"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidDate"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control29
            Return hidden
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Format(container.DataItem("bmd_coll"), "dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidTestType"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control30
            Return hidden
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("TestType"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblDate"
            AddHandler lbl.DataBinding, AddressOf Me.__DataBinding__control31
            Return lbl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Format(container.DataItem("bmd_coll"), "dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            checkBox.ID = "chkImp"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "ckImp")
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            checkBox.ID = "chk"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "ckAll")
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            AddHandler checkBox.DataBinding, AddressOf Me.__DataBinding__control33
            Return checkBox
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(IIf(IsDBNull(container.DataItem("SavedPdcode")), False, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control15()
            Dim pgCodeHidden, pdnOrderHidden, pgcDescHidden, testGroupHidden, testGroupCodeHidden, dateHidden, testTypeHidden As HtmlInputHidden
            Dim dateLabel As Label
            Dim importantCheck, selectCheck As HtmlInputCheckBox
            Dim descLabel, subDescLabel As Label
            Dim bmcSlnoHidden, bmcCntHidden, pdCodeHidden, pdCodeSubHidden, tgnNoHidden, repTypeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            descLabel = Me.__BuildControl__control16()
            parser.AddParsedSubObject(descLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;white-space:initial;width:30%"">" & vbCrLf & "                                                                "))
            subDescLabel = Me.__BuildControl__control17()
            parser.AddParsedSubObject(subDescLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            bmcSlnoHidden = Me.__BuildControl__control18()
            parser.AddParsedSubObject(bmcSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            bmcCntHidden = Me.__BuildControl__control19()
            parser.AddParsedSubObject(bmcCntHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            pdCodeHidden = Me.__BuildControl__control20()
            parser.AddParsedSubObject(pdCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            pdCodeSubHidden = Me.__BuildControl__control21()
            parser.AddParsedSubObject(pdCodeSubHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            tgnNoHidden = Me.__BuildControl__control22()
            parser.AddParsedSubObject(tgnNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            repTypeHidden = Me.__BuildControl__control23()
            parser.AddParsedSubObject(repTypeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            pgCodeHidden = Me.__BuildControl__control24()
            parser.AddParsedSubObject(pgCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            pdnOrderHidden = Me.__BuildControl__control25()
            parser.AddParsedSubObject(pdnOrderHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            pgcDescHidden = Me.__BuildControl__control26()
            parser.AddParsedSubObject(pgcDescHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            testGroupHidden = Me.__BuildControl__control27()
            parser.AddParsedSubObject(testGroupHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            testGroupCodeHidden = Me.__BuildControl__control28()
            parser.AddParsedSubObject(testGroupCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            dateHidden = Me.__BuildControl__control29()
            parser.AddParsedSubObject(dateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            testTypeHidden = Me.__BuildControl__control30()
            parser.AddParsedSubObject(testTypeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width:13%;white-space:initial"">" & vbCrLf & "                                                                "))
            dateLabel = Me.__BuildControl__control31()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12262, 268, True))
            importantCheck = Me.__BuildControl__control32()
            parser.AddParsedSubObject(importantCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: left;width:10%;white-space:initial"">" & vbCrLf & "                                                                "))
            selectCheck = Me.__BuildControl__control33()
            parser.AddParsedSubObject(selectCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                       </tbody>" & vbCrLf & "                                                        </table>"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptProcReq() As Repeater
            Dim rpt As New Repeater()
            Me.rptProcReq = rpt
            rpt.TemplateControl = Me
            rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control34))
            rpt.ID = "rptProcReq"
            Return rpt
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim rpt As Repeater
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12530, 363, True))
            rpt = Me.__BuildControlrptProcReq()
            parser.AddParsedSubObject(rpt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnApprove"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim searchTrigger As AsyncPostBackTrigger = Me.__BuildControl__control36()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = Me.__BuildControl__control37()
            __ctrl.Add(clearTrigger)
            Dim approveTrigger As AsyncPostBackTrigger = Me.__BuildControl__control38()
            __ctrl.Add(approveTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.updPanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            panel.ID = "updPanel1"
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional
            If TypeOf panel Is IAttributeAccessor Then CType(panel, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box")
            Me.__BuildControl__control35(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlApprovalDiv() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.ApprovalDiv = div
            div.ID = "ApprovalDiv"
            CType(div, IAttributeAccessor).SetAttribute("style", "z-index: 1000; width: 97%;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApprove() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnApprove = button
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.ID = "btnApprove"
            CType(button, IAttributeAccessor).SetAttribute("style", "font-weight: bold;height:30px;")
            button.Value = "Save [Alt+S]"
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "S")
            CType(button, IAttributeAccessor).SetAttribute("tabindex", "3")
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDSUser() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnDSUser = button
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnDSUser"
            CType(button, IAttributeAccessor).SetAttribute("style", "display:none;")
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim htmlForm As New HtmlForm()
            Me.form1 = htmlForm
            htmlForm.ID = "form1"
            Dim manager As ScriptManager
            Dim panel As UpdatePanel
            Dim approvalContainer As HtmlGenericControl
            Dim approveButton, dsUserButton As HtmlInputButton
            Dim progress As UpdateProgress
            Dim remarksHidden, bmcSlnoHidden, pdCodeHidden, doCodeHidden, dsSlnoHidden As HtmlInputHidden
            Dim titleDiv, searchDiv As HtmlGenericControl
            Dim parser As IParserAccessor = htmlForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            progress = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & " " & vbCrLf & "    "))
            remarksHidden = Me.__BuildControlhdnremarks()
            parser.AddParsedSubObject(remarksHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            bmcSlnoHidden = Me.__BuildControlhdnBmcSlno()
            parser.AddParsedSubObject(bmcSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            pdCodeHidden = Me.__BuildControlhdnPdCode()
            parser.AddParsedSubObject(pdCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            doCodeHidden = Me.__BuildControlhdndocode()
            parser.AddParsedSubObject(doCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            dsSlnoHidden = Me.__BuildControlhdnDsslno()
            parser.AddParsedSubObject(dsSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divDictionary"" style=""display: none;"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            titleDiv = Me.__BuildControldivTitle()
            parser.AddParsedSubObject(titleDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "    <div id=""SummaryDiv"" style=""width: 99.9%;padding: 1px !important;box-sizing: border-box;margin-top:36px"">" & vbCrLf & "    " & vbCrLf & "        " & vbCrLf & "      "))
            searchDiv = Me.__BuildControlAppSearch()
            parser.AddParsedSubObject(searchDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12893, 402, True))
            panel = Me.__BuildControlupdPanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13295, 417, True))
            approvalContainer = Me.__BuildControlApprovalDiv()
            parser.AddParsedSubObject(approvalContainer)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13712, 290, True))
            approveButton = Me.__BuildControlbtnApprove()
            parser.AddParsedSubObject(approveButton)
            parser.AddParsedSubObject(New LiteralControl("            " & vbCrLf & "            "))
            dsUserButton = Me.__BuildControlbtnDSUser()
            parser.AddParsedSubObject(dsUserButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            </tr>" & vbCrLf & "            </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return htmlForm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_dischargeinvestigation_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim htmlForm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC>" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & " "))
            htmlForm = Me.__BuildControlform1()
            parser.AddParsedSubObject(htmlForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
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
            Return 596862467
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
