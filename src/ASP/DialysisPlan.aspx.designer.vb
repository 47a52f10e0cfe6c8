Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Public Class dialysis_dialysisplan_aspx
        Inherits Global.Dialysis_DialysisPlan
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Dialysis/DialysisPlan.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Dialysis/DialysisPlan.aspx"
                dependencies(1) = "~/Dialysis/DialysisPlan.aspx.vb"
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
        Private Function __BuildControl__control2() As HtmlTitle
            Dim titleControl As New HtmlTitle()
            Dim parser As IParserAccessor = titleControl
            parser.AddParsedSubObject(New LiteralControl("Dialysis Plan"))
            Return titleControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim titleControl As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(titleControl)
            Dim recordLink As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(recordLink)
            Dim nsLink As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(nsLink)
            Dim emrLink As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(emrLink)
            Dim jqueryUiLink As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(jqueryUiLink)
            Dim datePickerLink As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(datePickerLink)
            Dim paginationLink As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(paginationLink)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return head
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 457, True)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script src=""../jqueryui/js/jquery-DT-pagination.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 457, 4010, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            __w.Write("';" & vbCrLf & "                var docode = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 4467, 9322, True)
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 13789, 10698, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("'; //$('#Div_IP_Number').text();" & vbCrLf & "            // alert($IP_No);" & vbCrLf & "            /*if ($Pt_No == """") {*/" & vbCrLf & "            $Pt_No = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            Me.WriteUTF8ResourceString(__w, 24487, 5461, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlEntryDate() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            EntryDate = span
            span.ID = "EntryDate"
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSlNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtSlNo = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtSlNo"
            attributes.SetAttribute("style", "width: 94%; /*margin-left: 28px; */")
            attributes.SetAttribute("readonly", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstart_date() As HtmlInputText
            Dim input As New HtmlInputText()
            txtstart_date = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtstart_date"
            attributes.SetAttribute("style", "width: 150px;")
            attributes.SetAttribute("readonly", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpatName() As HtmlInputText
            Dim input As New HtmlInputText()
            txtpatName = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtpatName"
            attributes.SetAttribute("style", "width: 150px; /*margin-left: 4px; */")
            attributes.SetAttribute("readonly", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHospitalNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtHospitalNo = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtHospitalNo"
            attributes.SetAttribute("style", "width: 150px; /*margin-left: 11px; */")
            attributes.SetAttribute("readonly", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlBloodGroup() As DropDownList
            Dim dropDown As New DropDownList()
            ddlBloodGroup = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlBloodGroup"
            CType(dropDown, IAttributeAccessor).SetAttribute("Style", "width: 158px;")
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Value = "Y"
            item.Text = "Yes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Selected = True
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbHivConfirm() As HtmlSelect
            Dim selectBox As New HtmlSelect()
            cmbHivConfirm = selectBox
            selectBox.TemplateControl = Me
            CType(selectBox, IAttributeAccessor).SetAttribute("style", "width: 54px; /*margin-left: 7%; */")
            selectBox.ID = "cmbHivConfirm"
            Dim yesItem As ListItem = __BuildControl__control10()
            Dim parser As IParserAccessor = selectBox
            parser.AddParsedSubObject(yesItem)
            Dim noItem As ListItem = __BuildControl__control11()
            parser.AddParsedSubObject(noItem)
            Return selectBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHivDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtHivDate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtHivDate"
            attributes.SetAttribute("style", "width: 76px; margin-right: 2%;")
            attributes.SetAttribute("class", "dateclass")
            attributes.SetAttribute("data-for", "chkHIV")
            attributes.SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Value = "Y"
            item.Text = "Yes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Selected = True
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbhvc() As HtmlSelect
            Dim selectBox As New HtmlSelect()
            cmbhvc = selectBox
            selectBox.TemplateControl = Me
            CType(selectBox, IAttributeAccessor).SetAttribute("style", "width: 54px; /*margin-left: 5.5%; */")
            selectBox.ID = "cmbhvc"
            Dim yesItem As ListItem = __BuildControl__control12()
            Dim parser As IParserAccessor = selectBox
            parser.AddParsedSubObject(yesItem)
            Dim noItem As ListItem = __BuildControl__control13()
            parser.AddParsedSubObject(noItem)
            Return selectBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxthcvDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txthcvDate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txthcvDate"
            attributes.SetAttribute("style", "width: 76px; margin-right: 2%;")
            attributes.SetAttribute("class", "dateclass")
            attributes.SetAttribute("data-for", "chkHCV")
            attributes.SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Value = "Y"
            item.Text = "Yes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Selected = True
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbHbsAg() As HtmlSelect
            Dim selectBox As New HtmlSelect()
            cmbHbsAg = selectBox
            selectBox.TemplateControl = Me
            CType(selectBox, IAttributeAccessor).SetAttribute("style", "width: 54px; /*margin-left: 2.7%; */")
            selectBox.ID = "cmbHbsAg"
            Dim yesItem As ListItem = __BuildControl__control14()
            Dim parser As IParserAccessor = selectBox
            parser.AddParsedSubObject(yesItem)
            Dim noItem As ListItem = __BuildControl__control15()
            parser.AddParsedSubObject(noItem)
            Return selectBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHbsAgDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtHbsAgDate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtHbsAgDate"
            attributes.SetAttribute("style", "width: 76px; margin-right: 2%;")
            attributes.SetAttribute("class", "dateclass")
            attributes.SetAttribute("data-for", "chkHBsAg")
            attributes.SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Value = "Y"
            item.Text = "Yes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Selected = True
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbHbsAb() As HtmlSelect
            Dim selectBox As New HtmlSelect()
            cmbHbsAb = selectBox
            selectBox.TemplateControl = Me
            CType(selectBox, IAttributeAccessor).SetAttribute("style", "width: 54px; /*margin-left: 2.9%; */")
            selectBox.ID = "cmbHbsAb"
            Dim yesItem As ListItem = __BuildControl__control16()
            Dim parser As IParserAccessor = selectBox
            parser.AddParsedSubObject(yesItem)
            Dim noItem As ListItem = __BuildControl__control17()
            parser.AddParsedSubObject(noItem)
            Return selectBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHbsAbDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtHbsAbDate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtHbsAbDate"
            attributes.SetAttribute("style", "width: 76px; margin-right: 2%;")
            attributes.SetAttribute("class", "dateclass")
            attributes.SetAttribute("data-for", "chkHBsAb")
            attributes.SetAttribute("readonly", "readonly")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAntiHBsAb() As HtmlInputText
            Dim input As New HtmlInputText()
            txtAntiHBsAb = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtAntiHBsAb"
            input.MaxLength = 50
            attributes.SetAttribute("style", "width: 135px; margin-right: 2%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdryweight() As HtmlInputText
            Dim input As New HtmlInputText()
            txtdryweight = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtdryweight"
            attributes.SetAttribute("style", "width: 43px; margin-left: 12px;")
            attributes.SetAttribute("readonly", "")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "Acute"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "Normal"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "Chronic"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
            Dim acuteItem As ListItem = __BuildControl__control19()
            __ctrl.Add(acuteItem)
            Dim normalItem As ListItem = __BuildControl__control20()
            __ctrl.Add(normalItem)
            Dim chronicItem As ListItem = __BuildControl__control21()
            __ctrl.Add(chronicItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrbtnlPatStatus() As RadioButtonList
            Dim radioList As New RadioButtonList()
            rbtnlPatStatus = radioList
            radioList.TemplateControl = Me
            radioList.ApplyStyleSheetSkin(Me)
            radioList.ID = "rbtnlPatStatus"
            radioList.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control18(radioList.Items)
            Return radioList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPreWght() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPreWght = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtPreWght"
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            attributes.SetAttribute("class", "txtwidth limitCh")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpostwght() As HtmlInputText
            Dim input As New HtmlInputText()
            txtpostwght = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtpostwght"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpreBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtpreBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtpreBP"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "width: 50px; margin-left: 5px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpreDBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtpreDBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtpreDBP"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "width: 32px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpostBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtpostBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtpostBP"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "width: 50px; margin-left: 0px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtDBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtDBP"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "width: 32px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMachine() As HtmlInputText
            Dim input As New HtmlInputText()
            txtMachine = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 150
            input.ID = "txtMachine"
            attributes.SetAttribute("style", "width: 57%;")
            attributes.SetAttribute("class", "txtwidth")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBrand() As HtmlInputText
            Dim input As New HtmlInputText()
            txtBrand = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 150
            input.ID = "txtBrand"
            attributes.SetAttribute("style", "width: 57%;")
            attributes.SetAttribute("class", "txtwidth")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdialyser() As HtmlInputText
            Dim input As New HtmlInputText()
            txtdialyser = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtdialyser"
            input.MaxLength = 100
            attributes.SetAttribute("style", "width: 57%;")
            attributes.SetAttribute("class", "txtwidth")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReuseNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtReuseNo = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtReuseNo"
            input.MaxLength = 2
            attributes.SetAttribute("class", "txtwidth")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBloodtubings() As HtmlInputText
            Dim input As New HtmlInputText()
            txtBloodtubings = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtBloodtubings"
            attributes.SetAttribute("class", "txtwidth")
            input.MaxLength = 2
            attributes.SetAttribute("style", "margin-left: 5px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFBV() As HtmlInputText
            Dim input As New HtmlInputText()
            txtFBV = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            attributes.SetAttribute("style", "margin-left: -3px")
            input.ID = "txtFBV"
            attributes.SetAttribute("class", "txtwidth")
            input.MaxLength = 5
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbloutcount() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            lbloutcount = div
            div.TemplateControl = Me
            Dim attributes As IAttributeAccessor = div
            attributes.SetAttribute("class", "lblwidth")
            div.ID = "lbloutcount"
            attributes.SetAttribute("style", "text-align: left;padding-right: 13px")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Out HD Count &nbsp;" & vbCrLf & "                                        "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtoutsidetest() As HtmlInputText
            Dim input As New HtmlInputText()
            txtoutsidetest = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtoutsidetest"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth")
            attributes.SetAttribute("onkeypress", "return NumbersOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLastDate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtLastDate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtLastDate"
            input.MaxLength = 2
            attributes.SetAttribute("class", "txtwidth")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSubjective() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            txtSubjective = textArea
            Dim attributes As IAttributeAccessor = textArea
            attributes.SetAttribute("class", "multy")
            textArea.Name = "subjective"
            attributes.SetAttribute("style", "width: 90%; resize: none; max-height: 43px;")
            textArea.ID = "txtSubjective"
            attributes.SetAttribute("maxlength", "500")
            attributes.SetAttribute("placeholder", "Subjective")
            Return textArea
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv2() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Div2 = div
            div.TemplateControl = Me
            div.ID = "Div2"
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim subjective As HtmlTextArea = __BuildControltxtSubjective()
            parser.AddParsedSubObject(subjective)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcommorbidities() As CheckBoxList
            Dim checkList As New CheckBoxList()
            chkcommorbidities = checkList
            checkList.ApplyStyleSheetSkin(Me)
            checkList.ID = "chkcommorbidities"
            checkList.RepeatDirection = RepeatDirection.Horizontal
            checkList.CssClass = "chkChoice"
            Return checkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_commmorbidities() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            div_commmorbidities = div
            div.TemplateControl = Me
            div.ID = "div_commmorbidities"
            CType(div, IAttributeAccessor).SetAttribute("style", "height: 57px;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim checkList As CheckBoxList = __BuildControlchkcommorbidities()
            parser.AddParsedSubObject(checkList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29948, 966, True))
            Dim slNo As HtmlInputText = __BuildControltxtSlNo()
            parser.AddParsedSubObject(slNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30914, 442, True))
            Dim startDate As HtmlInputText = __BuildControltxtstart_date()
            parser.AddParsedSubObject(startDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31356, 439, True))
            Dim patientName As HtmlInputText = __BuildControltxtpatName()
            parser.AddParsedSubObject(patientName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31795, 439, True))
            Dim hospitalNo As HtmlInputText = __BuildControltxtHospitalNo()
            parser.AddParsedSubObject(hospitalNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32234, 450, True))
            Dim bloodGroup As DropDownList = __BuildControlddlBloodGroup()
            parser.AddParsedSubObject(bloodGroup)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32684, 794, True))
            Dim hivConfirm As HtmlSelect = __BuildControlcmbHivConfirm()
            parser.AddParsedSubObject(hivConfirm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    "))
            Dim hivDate As HtmlInputText = __BuildControltxtHivDate()
            parser.AddParsedSubObject(hivDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33478, 430, True))
            Dim hcv As HtmlSelect = __BuildControlcmbhvc()
            parser.AddParsedSubObject(hcv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    "))
            Dim hcvDate As HtmlInputText = __BuildControltxthcvDate()
            parser.AddParsedSubObject(hcvDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33908, 432, True))
            Dim hbsAg As HtmlSelect = __BuildControlcmbHbsAg()
            parser.AddParsedSubObject(hbsAg)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    "))
            Dim hbsAgDate As HtmlInputText = __BuildControltxtHbsAgDate()
            parser.AddParsedSubObject(hbsAgDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34340, 432, True))
            Dim hbsAb As HtmlSelect = __BuildControlcmbHbsAb()
            parser.AddParsedSubObject(hbsAb)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    "))
            Dim hbsAbDate As HtmlInputText = __BuildControltxtHbsAbDate()
            parser.AddParsedSubObject(hbsAbDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34772, 468, True))
            Dim antiHbsAb As HtmlInputText = __BuildControltxtAntiHBsAb()
            parser.AddParsedSubObject(antiHbsAb)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35240, 1068, True))
            Dim dryWeight As HtmlInputText = __BuildControltxtdryweight()
            parser.AddParsedSubObject(dryWeight)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36308, 495, True))
            Dim patientStatus As RadioButtonList = __BuildControlrbtnlPatStatus()
            parser.AddParsedSubObject(patientStatus)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36803, 1172, True))
            Dim preWeight As HtmlInputText = __BuildControltxtPreWght()
            parser.AddParsedSubObject(preWeight)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37975, 283, True))
            Dim postWeight As HtmlInputText = __BuildControltxtpostwght()
            parser.AddParsedSubObject(postWeight)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38258, 306, True))
            Dim preBP As HtmlInputText = __BuildControltxtpreBP()
            parser.AddParsedSubObject(preBP)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim preDBP As HtmlInputText = __BuildControltxtpreDBP()
            parser.AddParsedSubObject(preDBP)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38564, 290, True))
            Dim postBP As HtmlInputText = __BuildControltxtpostBP()
            parser.AddParsedSubObject(postBP)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim postDBP As HtmlInputText = __BuildControltxtDBP()
            parser.AddParsedSubObject(postDBP)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38854, 449, True))
            Dim machine As HtmlInputText = __BuildControltxtMachine()
            parser.AddParsedSubObject(machine)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <div class=""lblwidth"" style=""padding-right: 43px"">" & vbCrLf & "                                            Dialyzer" & vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            Dim brand As HtmlInputText = __BuildControltxtBrand()
            parser.AddParsedSubObject(brand)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <div class=""lblwidth"" style=""padding-right: 13px;"">" & vbCrLf & "                                            Dialyzer Type" & vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            Dim dialyser As HtmlInputText = __BuildControltxtdialyser()
            parser.AddParsedSubObject(dialyser)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <div class=""lblwidth"" style=""padding-right: 33px;"">" & vbCrLf & "                                            Reuse No" & vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            Dim reuseNo As HtmlInputText = __BuildControltxtReuseNo()
            parser.AddParsedSubObject(reuseNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39303, 373, True))
            Dim bloodTubings As HtmlInputText = __BuildControltxtBloodtubings()
            parser.AddParsedSubObject(bloodTubings)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <div class=""lblwidth"" style=""padding-right: 68px"">" & vbCrLf & "                                            FBV &nbsp;" & vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            Dim fbv As HtmlInputText = __BuildControltxtFBV()
            parser.AddParsedSubObject(fbv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label>" & vbCrLf & "                                            ml</label><br />" & vbCrLf & "                                        "))
            Dim outCount As HtmlGenericControl = __BuildControllbloutcount()
            parser.AddParsedSubObject(outCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim outsideTest As HtmlInputText = __BuildControltxtoutsidetest()
            parser.AddParsedSubObject(outsideTest)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <div class=""lblwidth"">" & vbCrLf & "                                            Last Dialysis Date" & vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            Dim lastDate As HtmlInputText = __BuildControltxtLastDate()
            parser.AddParsedSubObject(lastDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39676, 715, True))
            Dim subjectiveDiv As HtmlGenericControl = __BuildControlDiv2()
            parser.AddParsedSubObject(subjectiveDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40391, 319, True))
            Dim comorbiditiesDiv As HtmlGenericControl = __BuildControldiv_commmorbidities()
            parser.AddParsedSubObject(comorbiditiesDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel2() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel2 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            panel.ID = "updatepanel2"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height: 100%;")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjPrewght() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjPrewght = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjPrewght"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth limitCh Mandatory")
            attributes.SetAttribute("style", "/*margin-left: 15px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjwghtgain() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjwghtgain = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjwghtgain"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("readonly", "")
            attributes.SetAttribute("style", "/*margin-left: 5px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjSBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjSBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjSBP"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "/*margin-left: 52px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjDBP() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjDBP = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjDBP"
            input.MaxLength = 5
            attributes.SetAttribute("style", "width: 44px;")
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjPulse() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjPulse = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtobjPulse"
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "/*margin-left: 38px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjTemp() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjTemp = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjTemp"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "/*margin-left: 3px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTempUnit() As HtmlGenericControl
            Dim unitLabel As New HtmlGenericControl("label")
            lblTempUnit = unitLabel
            unitLabel.TemplateControl = Me
            unitLabel.ID = "lblTempUnit"
            Dim parser As IParserAccessor = unitLabel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            <sup>o</sup>F"))
            Return unitLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtobjRespiration() As HtmlInputText
            Dim input As New HtmlInputText()
            txtobjRespiration = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtobjRespiration"
            input.MaxLength = 5
            attributes.SetAttribute("class", "txtwidth limitCh")
            attributes.SetAttribute("style", "/*margin-left: 10px; */width: 44px")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <table style=""width: 97%; /*border: 1px solid rgb(218, 207, 207); */ padding: 11px; overflow: auto"">" & vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputCheckBox
            Dim checkInput As New HtmlInputCheckBox()
            checkInput.TemplateControl = Me
            CType(checkInput, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkInput.ID = "chkobjective"
            AddHandler checkInput.DataBinding, AddressOf __DataBinding__control25
            Return checkInput
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(item.DataItem("statusvalue"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                            <label for=""chkobjective"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(1, "</label>" & vbCrLf & "                                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control26
            Return literal
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("HQ_QUESTION"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnQuesID"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control27
            Return hidden
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("HQ_ID"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <tr>" & vbCrLf & "                                                        <td style=""display: inline; width: 48%; float: left;"">" & vbCrLf & "                                                            "))
            Dim objective As HtmlInputCheckBox = __BuildControl__control25()
            parser.AddParsedSubObject(objective)
            Dim question As DataBoundLiteralControl = __BuildControl__control26()
            parser.AddParsedSubObject(question)
            Dim questionId As HtmlInputHidden = __BuildControl__control27()
            parser.AddParsedSubObject(questionId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputCheckBox
            Dim checkInput As New HtmlInputCheckBox()
            checkInput.TemplateControl = Me
            CType(checkInput, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkInput.ID = "chkobjective"
            AddHandler checkInput.DataBinding, AddressOf __DataBinding__control29
            Return checkInput
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(item.DataItem("statusvalue"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                            <label for=""chkobjective"">" & vbCrLf & "                                                                ")
            literal.SetStaticString(1, "</label>" & vbCrLf & "                                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control30
            Return literal
        End Function

        Public Sub __DataBind__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("HQ_QUESTION"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnQuesID"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control31
            Return hidden
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("HQ_ID"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <tr>" & vbCrLf & "                                                        <td style=""display: inline; width: 48%; float: right; margin-bottom: 15px;"">" & vbCrLf & "                                                            "))
            Dim objective As HtmlInputCheckBox = __BuildControl__control29()
            parser.AddParsedSubObject(objective)
            Dim question As DataBoundLiteralControl = __BuildControl__control30()
            parser.AddParsedSubObject(question)
            Dim questionId As HtmlInputHidden = __BuildControl__control31()
            parser.AddParsedSubObject(questionId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </table>" & vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptrdialobjectives() As Repeater
            Dim itemRepeater As New Repeater()
            rptrdialobjectives = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control23))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control24))
            itemRepeater.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control32))
            itemRepeater.ID = "rptrdialobjectives"
            Return itemRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40710, 973, True))
            Dim preWeight As HtmlInputText = __BuildControltxtobjPrewght()
            parser.AddParsedSubObject(preWeight)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41683, 889, True))
            Dim weightGain As HtmlInputText = __BuildControltxtobjwghtgain()
            parser.AddParsedSubObject(weightGain)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42572, 598, True))
            Dim sbp As HtmlInputText = __BuildControltxtobjSBP()
            parser.AddParsedSubObject(sbp)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
            Dim dbp As HtmlInputText = __BuildControltxtobjDBP()
            parser.AddParsedSubObject(dbp)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43170, 615, True))
            Dim pulse As HtmlInputText = __BuildControltxtobjPulse()
            parser.AddParsedSubObject(pulse)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43785, 621, True))
            Dim temperature As HtmlInputText = __BuildControltxtobjTemp()
            parser.AddParsedSubObject(temperature)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim temperatureUnit As HtmlGenericControl = __BuildControllblTempUnit()
            parser.AddParsedSubObject(temperatureUnit)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44406, 482, True))
            Dim respiration As HtmlInputText = __BuildControltxtobjRespiration()
            parser.AddParsedSubObject(respiration)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44888, 573, True))
            Dim objectives As Repeater = __BuildControlrptrdialobjectives()
            parser.AddParsedSubObject(objectives)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control22))
            panel.ID = "updatepanel1"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height: 100%")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlAccType() As DropDownList
            Dim dropDown As New DropDownList()
            ddlAccType = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlAccType"
            CType(dropDown, IAttributeAccessor).SetAttribute("Style", "/*margin-left: 65px; */ width: 100%;")
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAccSite() As HtmlInputText
            Dim input As New HtmlInputText()
            txtAccSite = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtAccSite"
            input.MaxLength = 50
            attributes.SetAttribute("style", "/*margin-left: 68px; */ width: 95%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNeedSizeA() As HtmlInputText
            Dim input As New HtmlInputText()
            txtNeedSizeA = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtNeedSizeA"
            attributes.SetAttribute("style", "/*margin-left: 3%; */ width: 50px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNeedSizeV() As HtmlInputText
            Dim input As New HtmlInputText()
            txtNeedSizeV = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtNeedSizeV"
            attributes.SetAttribute("style", "/*margin-left: 3%; */ width: 50px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtavcanby() As HtmlInputText
            Dim input As New HtmlInputText()
            txtavcanby = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtavcanby"
            attributes.SetAttribute("style", "/*margin-left: 3%; */ width: 95%;")
            attributes.SetAttribute("autocomplete", "off")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidavcanby() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidavcanby = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidavcanby"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcatprepby() As HtmlInputText
            Dim input As New HtmlInputText()
            txtcatprepby = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtcatprepby"
            attributes.SetAttribute("style", "/*margin-left: 3%; */ width: 95%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidcathprepby() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidcathprepby = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidcathprepby"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtprimdonby() As HtmlInputText
            Dim input As New HtmlInputText()
            txtprimdonby = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtprimdonby"
            attributes.SetAttribute("style", "/*margin-left: 3%; */ width: 95%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidprimdonby() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidprimdonby = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidprimdonby"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            <table style=""width: 90%;"">" & vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlInputCheckBox
            Dim checkInput As New HtmlInputCheckBox()
            checkInput.TemplateControl = Me
            CType(checkInput, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkInput.ID = "chkaccstatus"
            AddHandler checkInput.DataBinding, AddressOf __DataBinding__control36
            Return checkInput
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(item.DataItem("statusvalue"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    <label for=""chkaccstatus"">" & vbCrLf & "                                                                        ")
            literal.SetStaticString(1, "</label>" & vbCrLf & "                                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control37
            Return literal
        End Function

        Public Sub __DataBind__control37(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("HQ_QUESTION"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnAccId"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control38
            Return hidden
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("HQ_ID"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45461, 256, True))
            Dim accessStatus As HtmlInputCheckBox = __BuildControl__control36()
            parser.AddParsedSubObject(accessStatus)
            Dim question As DataBoundLiteralControl = __BuildControl__control37()
            parser.AddParsedSubObject(question)
            Dim accessId As HtmlInputHidden = __BuildControl__control38()
            parser.AddParsedSubObject(accessId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputCheckBox
            Dim checkInput As New HtmlInputCheckBox()
            checkInput.TemplateControl = Me
            CType(checkInput, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkInput.ID = "chkaccstatus"
            AddHandler checkInput.DataBinding, AddressOf __DataBinding__control40
            Return checkInput
        End Function

        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Checked = CBool(item.DataItem("statusvalue"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                                    <label for=""chkaccstatus"">" & vbCrLf & "                                                                        ")
            literal.SetStaticString(1, "</label>" & vbCrLf & "                                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control41
            Return literal
        End Function

        Public Sub __DataBind__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("HQ_QUESTION"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnAccId"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control42
            Return hidden
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("HQ_ID"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45717, 278, True))
            Dim accessStatus As HtmlInputCheckBox = __BuildControl__control40()
            parser.AddParsedSubObject(accessStatus)
            Dim question As DataBoundLiteralControl = __BuildControl__control41()
            parser.AddParsedSubObject(question)
            Dim accessId As HtmlInputHidden = __BuildControl__control42()
            parser.AddParsedSubObject(accessId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </table>" & vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptraccessstatus() As Repeater
            Dim itemRepeater As New Repeater()
            rptraccessstatus = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control34))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control35))
            itemRepeater.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control39))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43))
            itemRepeater.ID = "rptraccessstatus"
            Return itemRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As ListItem
            Dim item As New ListItem()
            item.Value = "B"
            item.Selected = True
            item.Text = "Bicarbonate"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As ListItem
            Dim item As New ListItem()
            item.Value = "A"
            item.Text = "Acetate"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As ListItemCollection)
            Dim bicarbonateItem As ListItem = __BuildControl__control45()
            __ctrl.Add(bicarbonateItem)
            Dim acetateItem As ListItem = __BuildControl__control46()
            __ctrl.Add(acetateItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrbtnlbathCond() As RadioButtonList
            Dim radioList As New RadioButtonList()
            rbtnlbathCond = radioList
            radioList.TemplateControl = Me
            radioList.ApplyStyleSheetSkin(Me)
            radioList.ID = "rbtnlbathCond"
            radioList.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control44(radioList.Items)
            Return radioList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBolldflowrate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtBolldflowrate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 4
            input.ID = "txtBolldflowrate"
            attributes.SetAttribute("style", "/*margin-left: 19px; */ width: 75px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDuration() As HtmlInputText
            Dim input As New HtmlInputText()
            txtDuration = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtDuration"
            input.MaxLength = 5
            attributes.SetAttribute("style", "width: 75px; /*margin-left: 13px; */")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdialflowrate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtdialflowrate = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtdialflowrate"
            input.MaxLength = 4
            attributes.SetAttribute("style", "width: 75px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCurMachineUsed() As HtmlInputText
            Dim input As New HtmlInputText()
            txtCurMachineUsed = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtCurMachineUsed"
            attributes.SetAttribute("style", "width: 65%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCurMachineUsedCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidCurMachineUsedCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidCurMachineUsedCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCurBrand() As HtmlInputText
            Dim input As New HtmlInputText()
            txtCurBrand = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtCurBrand"
            attributes.SetAttribute("style", "width: 65%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCurBrandCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidCurBrandCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidCurBrandCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCurDialiserType() As HtmlInputText
            Dim input As New HtmlInputText()
            txtCurDialiserType = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtCurDialiserType"
            attributes.SetAttribute("style", "width: 65%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCurDialiserTypeCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidCurDialiserTypeCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidCurDialiserTypeCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCurReuseNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtCurReuseNo = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtCurReuseNo"
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            attributes.SetAttribute("style", "width: 65%;")
            input.MaxLength = 2
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtconductivity() As HtmlInputText
            Dim input As New HtmlInputText()
            txtconductivity = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtconductivity"
            attributes.SetAttribute("style", "width: 75px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            input.MaxLength = 4
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdialysatek() As HtmlInputText
            Dim input As New HtmlInputText()
            txtdialysatek = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtdialysatek"
            attributes.SetAttribute("style", "width: 75px;")
            input.MaxLength = 20
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtedema() As HtmlInputText
            Dim input As New HtmlInputText()
            txtedema = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtedema"
            input.MaxLength = 23
            attributes.SetAttribute("style", "width: 75px;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45995, 1570, True))
            Dim accessType As DropDownList = __BuildControlddlAccType()
            parser.AddParsedSubObject(accessType)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47565, 527, True))
            Dim accessSite As HtmlInputText = __BuildControltxtAccSite()
            parser.AddParsedSubObject(accessSite)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48092, 603, True))
            Dim needleSizeA As HtmlInputText = __BuildControltxtNeedSizeA()
            parser.AddParsedSubObject(needleSizeA)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                (V)"))
            Dim needleSizeV As HtmlInputText = __BuildControltxtNeedSizeV()
            parser.AddParsedSubObject(needleSizeV)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48695, 539, True))
            Dim avCannulatedBy As HtmlInputText = __BuildControltxtavcanby()
            parser.AddParsedSubObject(avCannulatedBy)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            Dim avCannulatedByCode As HtmlInputHidden = __BuildControlhidavcanby()
            parser.AddParsedSubObject(avCannulatedByCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49234, 571, True))
            Dim catheterPreparedBy As HtmlInputText = __BuildControltxtcatprepby()
            parser.AddParsedSubObject(catheterPreparedBy)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            Dim catheterPreparedByCode As HtmlInputHidden = __BuildControlhidcathprepby()
            parser.AddParsedSubObject(catheterPreparedByCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49805, 538, True))
            Dim primedBy As HtmlInputText = __BuildControltxtprimdonby()
            parser.AddParsedSubObject(primedBy)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            Dim primedByCode As HtmlInputHidden = __BuildControlhidprimdonby()
            parser.AddParsedSubObject(primedByCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50343, 440, True))
            Dim accessStatus As Repeater = __BuildControlrptraccessstatus()
            parser.AddParsedSubObject(accessStatus)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50783, 1379, True))
            Dim bathCondition As RadioButtonList = __BuildControlrbtnlbathCond()
            parser.AddParsedSubObject(bathCondition)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52162, 474, True))
            Dim bloodFlowRate As HtmlInputText = __BuildControltxtBolldflowrate()
            parser.AddParsedSubObject(bloodFlowRate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52636, 531, True))
            Dim duration As HtmlInputText = __BuildControltxtDuration()
            parser.AddParsedSubObject(duration)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53167, 539, True))
            Dim dialysateFlowRate As HtmlInputText = __BuildControltxtdialflowrate()
            parser.AddParsedSubObject(dialysateFlowRate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53706, 909, True))
            Dim currentMachine As HtmlInputText = __BuildControltxtCurMachineUsed()
            parser.AddParsedSubObject(currentMachine)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim currentMachineCode As HtmlInputHidden = __BuildControlhidCurMachineUsedCode()
            parser.AddParsedSubObject(currentMachineCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54615, 467, True))
            Dim currentBrand As HtmlInputText = __BuildControltxtCurBrand()
            parser.AddParsedSubObject(currentBrand)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim currentBrandCode As HtmlInputHidden = __BuildControlhidCurBrandCode()
            parser.AddParsedSubObject(currentBrandCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55082, 472, True))
            Dim currentDialyserType As HtmlInputText = __BuildControltxtCurDialiserType()
            parser.AddParsedSubObject(currentDialyserType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim currentDialyserTypeCode As HtmlInputHidden = __BuildControlhidCurDialiserTypeCode()
            parser.AddParsedSubObject(currentDialyserTypeCode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55554, 468, True))
            Dim currentReuseNo As HtmlInputText = __BuildControltxtCurReuseNo()
            parser.AddParsedSubObject(currentReuseNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56022, 943, True))
            Dim conductivity As HtmlInputText = __BuildControltxtconductivity()
            parser.AddParsedSubObject(conductivity)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56965, 471, True))
            Dim dialysateK As HtmlInputText = __BuildControltxtdialysatek()
            parser.AddParsedSubObject(dialysateK)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(57436, 514, True))
            Dim edema As HtmlInputText = __BuildControltxtedema()
            parser.AddParsedSubObject(edema)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(57950, 362, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel3() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel3 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control33))
            panel.ID = "updatepanel3"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height: 100%; box-sizing: border-box;")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBolus() As HtmlInputText
            Dim input As New HtmlInputText()
            txtBolus = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtBolus"
            input.MaxLength = 5
            attributes.SetAttribute("style", "width: 100px; margin-left: 14px; margin-right: 30px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLMWH() As HtmlInputText
            Dim input As New HtmlInputText()
            txtLMWH = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 10
            input.ID = "txtLMWH"
            attributes.SetAttribute("style", "width: 100px; margin-left: 30px; margin-right: 5px;")
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtUFGoal() As HtmlInputText
            Dim input As New HtmlInputText()
            txtUFGoal = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 90
            input.ID = "txtUFGoal"
            attributes.SetAttribute("style", "width: 100px; margin-left: 9px;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtInfusion() As HtmlInputText
            Dim input As New HtmlInputText()
            txtInfusion = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.MaxLength = 5
            input.ID = "txtInfusion"
            attributes.SetAttribute("style", "width: 100px; margin-left: 2px; margin-right: 30px;")
            attributes.SetAttribute("onkeypress", "return numOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As ListItem
            Dim item As New ListItem()
            item.Text = "--Select--"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control48(ByVal __ctrl As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control49()
            __ctrl.Add(selectItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlHeparinTypes() As DropDownList
            Dim dropDown As New DropDownList()
            ddlHeparinTypes = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "ddlHeparinTypes"
            CType(dropDown, IAttributeAccessor).SetAttribute("Style", "margin-left: 32px; width: 108px;")
            __BuildControl__control48(dropDown.Items)
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtUFProfile() As HtmlInputText
            Dim input As New HtmlInputText()
            txtUFProfile = input
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtUFProfile"
            attributes.SetAttribute("style", "width: 100px;")
            input.MaxLength = 3
            attributes.SetAttribute("onkeypress", "return numDotOnly(event);")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkheparinfree() As HtmlInputCheckBox
            Dim checkInput As New HtmlInputCheckBox()
            chkheparinfree = checkInput
            checkInput.TemplateControl = Me
            Dim attributes As IAttributeAccessor = checkInput
            attributes.SetAttribute("type", "checkbox")
            checkInput.ID = "chkheparinfree"
            attributes.SetAttribute("style", "margin-left: 4px;")
            Return checkInput
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHeparinFreeReason() As TextBox
            Dim reasonBox As New TextBox()
            txtHeparinFreeReason = reasonBox
            reasonBox.TemplateControl = Me
            reasonBox.ApplyStyleSheetSkin(Me)
            reasonBox.ID = "txtHeparinFreeReason"
            Dim attributes As IAttributeAccessor = reasonBox
            attributes.SetAttribute("Style", "display: none; resize: none")
            reasonBox.Rows = 2
            reasonBox.Columns = 50
            reasonBox.MaxLength = 150
            reasonBox.TextMode = TextBoxMode.MultiLine
            attributes.SetAttribute("placeholder", "Heparin Free Reason")
            Return reasonBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(58312, 1530, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnMediSlno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control52
            Return hidden
        End Function

        Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnMedicode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control53
            Return hidden
        End Function

        Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("IT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnMediName"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control54
            Return hidden
        End Function

        Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("ITC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnRemarks"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control55
            Return hidden
        End Function

        Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("DMC_REMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnMedSlno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control56
            Return hidden
        End Function

        Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("DMN_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnItemCancel"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control57
            Return hidden
        End Function

        Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("ItemCancel"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 1%"">" & vbCrLf & "                                                        " & vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 50%;"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(2, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 20%;"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(3, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 10px;"">" & vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control58
            Return literal
        End Function

        Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(item.DataItem("slno")), "", item.DataItem("slno")), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("ITC_DESC"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("DMC_REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As ImageButton
            Dim editButton As New ImageButton()
            editButton.TemplateControl = Me
            editButton.ApplyStyleSheetSkin(Me)
            editButton.ImageUrl = "../Img/Edit.png"
            CType(editButton, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            editButton.CommandName = "EditRow"
            editButton.CssClass = "NewButton"
            editButton.ID = "DietListingimgEdit"
            editButton.ToolTip = "Edit Item"
            AddHandler editButton.DataBinding, AddressOf __DataBinding__control59
            Return editButton
        End Function

        Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(item.DataItem("slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As ImageButton
            Dim deleteButton As New ImageButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "DietListingimgDelete"
            Dim attributes As IAttributeAccessor = deleteButton
            attributes.SetAttribute("title", "Clear")
            attributes.SetAttribute("Style", "padding: 0px; cursor: pointer;")
            deleteButton.CssClass = "NewButton"
            deleteButton.ImageUrl = "../Img/Clear.png"
            deleteButton.ToolTip = "Delete Row"
            deleteButton.CommandName = "DeleteRow"
            AddHandler deleteButton.DataBinding, AddressOf __DataBinding__control60
            Return deleteButton
        End Function

        Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(item.DataItem("slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td class='' style=""width: 2%;"">" & vbCrLf & "                                                        "))
            Dim serialNo As HtmlInputHidden = __BuildControl__control52()
            parser.AddParsedSubObject(serialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim medicineCode As HtmlInputHidden = __BuildControl__control53()
            parser.AddParsedSubObject(medicineCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim medicineName As HtmlInputHidden = __BuildControl__control54()
            parser.AddParsedSubObject(medicineName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim remarks As HtmlInputHidden = __BuildControl__control55()
            parser.AddParsedSubObject(remarks)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim medicineSerialNo As HtmlInputHidden = __BuildControl__control56()
            parser.AddParsedSubObject(medicineSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim itemCancel As HtmlInputHidden = __BuildControl__control57()
            parser.AddParsedSubObject(itemCancel)
            Dim rowText As DataBoundLiteralControl = __BuildControl__control58()
            parser.AddParsedSubObject(rowText)
            Dim editButton As ImageButton = __BuildControl__control59()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 10px"">" & vbCrLf & "                                                        "))
            Dim deleteButton As ImageButton = __BuildControl__control60()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFootItemSlno"
            hidden.Value = ""
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFooterSerialNo"
            hidden.Value = "NIL"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFooterItemCancel"
            hidden.Value = "I"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFooterDietOrder"
            hidden.Value = ""
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFooterMedCode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtMedDesc"
            attributes.SetAttribute("style", "width: 96%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFooterMedDesc"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            Dim attributes As IAttributeAccessor = input
            attributes.SetAttribute("type", "text")
            input.ID = "txtRemarks"
            attributes.SetAttribute("style", "width: 90%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidfooterRemarks"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As ImageButton
            Dim addButton As New ImageButton()
            addButton.TemplateControl = Me
            addButton.ApplyStyleSheetSkin(Me)
            addButton.ImageUrl = "../Img/OK.png"
            CType(addButton, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            addButton.CommandName = "AddRow"
            addButton.CssClass = "NewButton"
            addButton.ID = "DietListingImagebtnAdd"
            addButton.ToolTip = "Add Item"
            addButton.TabIndex = 9
            Return addButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
            Dim itemSerialNo As HtmlInputHidden = __BuildControl__control62()
            parser.AddParsedSubObject(itemSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim footerSerialNo As HtmlInputHidden = __BuildControl__control63()
            parser.AddParsedSubObject(footerSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim footerItemCancel As HtmlInputHidden = __BuildControl__control64()
            parser.AddParsedSubObject(footerItemCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim footerDietOrder As HtmlInputHidden = __BuildControl__control65()
            parser.AddParsedSubObject(footerDietOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        " & vbCrLf & "                                                        "))
            Dim footerMedicineCode As HtmlInputHidden = __BuildControl__control66()
            parser.AddParsedSubObject(footerMedicineCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
            Dim medicineDescription As HtmlInputText = __BuildControl__control67()
            parser.AddParsedSubObject(medicineDescription)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim footerMedicineDescription As HtmlInputHidden = __BuildControl__control68()
            parser.AddParsedSubObject(footerMedicineDescription)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
            Dim remarks As HtmlInputText = __BuildControl__control69()
            parser.AddParsedSubObject(remarks)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Dim footerRemarks As HtmlInputHidden = __BuildControl__control70()
            parser.AddParsedSubObject(footerRemarks)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 10px"">" & vbCrLf & "                                                        "))
            Dim addButton As ImageButton = __BuildControl__control71()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59842, 335, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptrProcedures() As Repeater
            Dim itemRepeater As New Repeater()
            rptrProcedures = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control50))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control51))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
            itemRepeater.ID = "rptrProcedures"
            Return itemRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60177, 604, True))
            Dim bolus As HtmlInputText = __BuildControltxtBolus()
            parser.AddParsedSubObject(bolus)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    LMWH"))
            Dim lmwh As HtmlInputText = __BuildControltxtLMWH()
            parser.AddParsedSubObject(lmwh)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    UF Goal" & vbCrLf & "                                                    "))
            Dim ufGoal As HtmlInputText = __BuildControltxtUFGoal()
            parser.AddParsedSubObject(ufGoal)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60781, 272, True))
            Dim infusion As HtmlInputText = __BuildControltxtInfusion()
            parser.AddParsedSubObject(infusion)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td colspan=""1"">" & vbCrLf & "                                                    Type &nbsp;" & vbCrLf & "                                                    "))
            Dim heparinTypes As DropDownList = __BuildControlddlHeparinTypes()
            parser.AddParsedSubObject(heparinTypes)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td>" & vbCrLf & "                                                    UF Profile" & vbCrLf & "                                                    "))
            Dim ufProfile As HtmlInputText = __BuildControltxtUFProfile()
            parser.AddParsedSubObject(ufProfile)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61053, 370, True))
            Dim heparinFree As HtmlInputCheckBox = __BuildControlchkheparinfree()
            parser.AddParsedSubObject(heparinFree)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61423, 735, True))
            Dim heparinFreeReason As TextBox = __BuildControltxtHeparinFreeReason()
            parser.AddParsedSubObject(heparinFreeReason)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62158, 973, True))
            Dim procedures As Repeater = __BuildControlrptrProcedures()
            parser.AddParsedSubObject(procedures)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel4() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel4 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control47))
            panel.ID = "updatepanel4"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height: 100%")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtoutsidevaccination() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            txtoutsidevaccination = textArea
            textArea.TemplateControl = Me
            textArea.ID = "txtoutsidevaccination"
            Dim attributes As IAttributeAccessor = textArea
            attributes.SetAttribute("style", "resize: none; width: 75%; height: 75px;")
            attributes.SetAttribute("maxlength", "500")
            Return textArea
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63131, 1590, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(7, 6)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 1%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(1, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 20%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(2, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 20%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(3, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 19%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(4, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 20%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(5, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 20%;"">" & vbCrLf & "                                                    ")
            literal.SetStaticString(6, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control75
            Return literal
        End Function

        Public Sub __DataBind__control75(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("VACCINATION"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("given_date"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("USC_NAME"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("END_DueDATE"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(item.DataItem("NURSE_REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(ByVal __ctrl As Control)
            Dim row As DataBoundLiteralControl = __BuildControl__control75()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(row)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptHisVacc() As Repeater
            Dim itemRepeater As New Repeater()
            rptHisVacc = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control73))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control74))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control76))
            itemRepeater.ID = "rptHisVacc"
            Return itemRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidPageMode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidPageMode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.Value = ""
            hidden.ID = "hidPageMode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidStatus() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidStatus = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.Value = ""
            hidden.ID = "hidStatus"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64721, 547, True))
            Dim outsideVaccination As HtmlTextArea = __BuildControltxtoutsidevaccination()
            parser.AddParsedSubObject(outsideVaccination)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65268, 443, True))
            Dim vaccinationHistory As Repeater = __BuildControlrptHisVacc()
            parser.AddParsedSubObject(vaccinationHistory)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                                <div class=""Clear"">" & vbCrLf & "                                </div>" & vbCrLf & "                                "))
            Dim pageMode As HtmlInputHidden = __BuildControlhidPageMode()
            parser.AddParsedSubObject(pageMode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim status As HtmlInputHidden = __BuildControlhidStatus()
            parser.AddParsedSubObject(status)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel5() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel5 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control72))
            panel.ID = "updatepanel5"
            CType(panel, IAttributeAccessor).SetAttribute("style", "height: 100%")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim saveButton As New Button()
            btnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ToolTip = "Click to save and continue"
            saveButton.UseSubmitBehavior = False
            saveButton.AccessKey = "S"
            Dim attributes As IAttributeAccessor = saveButton
            attributes.SetAttribute("class", "NewButton")
            saveButton.Text = "Save & Continue[Alt+S]"
            attributes.SetAttribute("value", "Save & Continue [Alt+S]")
            attributes.SetAttribute("Style", "margin-right: 25px; margin-left: 3px;")
            saveButton.ID = "btnSave"
            Return saveButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control77(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel9() As UpdatePanel
            Dim panel As New UpdatePanel()
            updatepanel9 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control77))
            panel.ID = "updatepanel9"
            CType(panel, IAttributeAccessor).SetAttribute("style", "float: right")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrev() As HtmlButton
            Dim prevButton As New HtmlButton()
            btnPrev = prevButton
            prevButton.ID = "btnPrev"
            Dim attributes As IAttributeAccessor = prevButton
            attributes.SetAttribute("class", "NewButton")
            attributes.SetAttribute("accesskey", "Z")
            attributes.SetAttribute("style", "font-weight: normal")
            attributes.SetAttribute("title", "Click to go to previous")
            Dim parser As IParserAccessor = prevButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Go to Previous [Alt+Z]"))
            Return prevButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSkip() As HtmlButton
            Dim skipButton As New HtmlButton()
            btnSkip = skipButton
            skipButton.ID = "btnSkip"
            Dim attributes As IAttributeAccessor = skipButton
            attributes.SetAttribute("class", "NewButton")
            attributes.SetAttribute("title", "Click to skip to next")
            attributes.SetAttribute("accesskey", "X")
            attributes.SetAttribute("style", "font-weight: normal")
            Dim parser As IParserAccessor = skipButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Skip to Next [Alt+X]"))
            Return skipButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65711, 678, True))
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66389, 1680, True))
            Dim patientPanel As UpdatePanel = __BuildControlupdatepanel2()
            parser.AddParsedSubObject(patientPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""tab_2_contents"" class="" tab_contents_common tab_contents"">" & vbCrLf & "                    "))
            Dim objectivePanel As UpdatePanel = __BuildControlupdatepanel1()
            parser.AddParsedSubObject(objectivePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""tab_3_contents"" class=""tab_contents_common tab_contents "">" & vbCrLf & "                    "))
            Dim accessPanel As UpdatePanel = __BuildControlupdatepanel3()
            parser.AddParsedSubObject(accessPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""tab_4_contents"" class=""tab_contents_common tab_contents "">" & vbCrLf & "                    <div id=""divAnticoagAndMedication"" style=""width: 100%; height: 100%; box-sizing: border-box;"">" & vbCrLf & "                        "))
            Dim anticoagulationPanel As UpdatePanel = __BuildControlupdatepanel4()
            parser.AddParsedSubObject(anticoagulationPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68069, 267, True))
            Dim vaccinationPanel As UpdatePanel = __BuildControlupdatepanel5()
            parser.AddParsedSubObject(vaccinationPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68336, 282, True))
            Dim savePanel As UpdatePanel = __BuildControlupdatepanel9()
            parser.AddParsedSubObject(savePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim prevButton As HtmlButton = __BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim skipButton As HtmlButton = __BuildControlbtnSkip()
            parser.AddParsedSubObject(skipButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As dialysis_dialysisplan_aspx)
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div class=""TitleDisplay"">" & vbCrLf & "        Dialysis Plan of Action "))
            Dim entryDateSpan As HtmlGenericControl = __BuildControlEntryDate()
            parser.AddParsedSubObject(entryDateSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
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
            Return -1971231969
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
