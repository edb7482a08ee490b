Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class theatre_usergroupwisetheatredashboardsettings_aspx
        Inherits Global.Theatre_UserGroupwiseTheatreDashboardSettings

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Theatre/UserGroupwiseTheatreDashboardSettings.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Theatre/UserGroupwiseTheatreDashboardSettings.aspx"
                dependencies(1) = "~/Theatre/UserGroupwiseTheatreDashboardSettings.aspx.vb"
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Ellíder Lab Result :: Parameter Settings "))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            link.Href = "../Img/favicon.ico"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim pageHead As New HtmlHead("head")
            Dim parser As IParserAccessor = pageHead
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 8039, True))
            Return pageHead
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlscripmanager1() As ScriptManager
            Dim manager As New ScriptManager()
            Me.scripmanager1 = manager
            manager.ID = "scripmanager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcmbUsers() As DropDownList
            Dim list As New DropDownList()
            Me.cmbUsers = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.AutoPostBack = True
            list.ID = "cmbUsers"
            list.TabIndex = 1
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkAll() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            Me.chkAll = checkBox
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkAll"
            CType(checkBox, IAttributeAccessor).SetAttribute("onclick", "CheckAll(this);")
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltblHeaderdiv() As HtmlGenericControl
            Dim headerDiv As New HtmlGenericControl("div")
            Me.tblHeaderdiv = headerDiv
            headerDiv.TemplateControl = Me
            headerDiv.ID = "tblHeaderdiv"
            CType(headerDiv, IAttributeAccessor).SetAttribute("style", "width: 97.5%; height:5%; color: Black; margin-left:0.7%;margin-top:1%; display:none;")
            Dim checkAll As HtmlInputCheckBox
            Dim parser As IParserAccessor = headerDiv
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8039, 1208, True))
            checkAll = Me.__BuildControlchkAll()
            parser.AddParsedSubObject(checkAll)
            parser.AddParsedSubObject(New LiteralControl("&nbsp;<b>Active</b>" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                "))
            Return headerDiv
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <div style=""width: 98%; margin-top: 12px;height:auto;color:#000;"" class="" LGBorder"">" & vbCrLf & "                                    <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" style=""text-align:center;font-size:15px;"">" & vbCrLf & "                                        <tr>" & vbCrLf & "                                          <td style=""width: 5%;"">" & vbCrLf & "                                                ")
            literal.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                             <td style=""width: 44.5%;white-space: pre-line;"" align=""left"">" & vbCrLf & "                                            <span class=""spnDisplayName"">")
            literal.SetStaticString(2, "</span>" & vbCrLf & "                                            <span class=""spnDashNotes"">")
            literal.SetStaticString(3, "</span>" & vbCrLf & "                                              ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control12
            Return literal
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("DBC_DISPLAYNAME"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("DBC_DASHBOARDNOTE"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hiddbslno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control13
            Return hidden
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(Container.DataItem("DB_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hiddbcuniqueid"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control14
            Return hidden
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(Container.DataItem("DBC_UNIQUEID"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Value = "CO"
            item.Text = "Column Chart"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As New ListItem()
            item.Value = "PI"
            item.Text = "Pie Chart"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim item As New ListItem()
            item.Value = "DO"
            item.Text = "Doughnut Chart"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlSelect
            Dim typeSelect As New HtmlSelect()
            typeSelect.TemplateControl = Me
            typeSelect.ID = "cmbType"
            CType(typeSelect, IAttributeAccessor).SetAttribute("style", "width:50%;")
            Dim parser As IParserAccessor = typeSelect
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            Return typeSelect
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim item As New ListItem()
            item.Value = "2D"
            item.Text = "2D"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As New ListItem()
            item.Value = "3D"
            item.Text = "3D"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlSelect
            Dim dimensionSelect As New HtmlSelect()
            dimensionSelect.TemplateControl = Me
            dimensionSelect.ID = "cmbDimension"
            Dim parser As IParserAccessor = dimensionSelect
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            Return dimensionSelect
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputText
            Dim orderText As New HtmlInputText()
            orderText.TemplateControl = Me
            CType(orderText, IAttributeAccessor).SetAttribute("type", "text")
            orderText.ID = "txtOrder"
            CType(orderText, IAttributeAccessor).SetAttribute("style", "width: 10%;text-align:right;")
            AddHandler orderText.DataBinding, AddressOf Me.__DataBinding__control22
            Return orderText
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim orderText As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(orderText.BindingContainer, RepeaterItem)
            orderText.Value = System.Convert.ToString(Container.DataItem("DISPLAYORDER"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chkclass")
            checkBox.ID = "chkActive"
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim slnoHidden, uniqueIdHidden As HtmlInputHidden
            Dim typeSelect, dimensionSelect As HtmlSelect
            Dim orderText As HtmlInputText
            Dim activeCheck As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            slnoHidden = Me.__BuildControl__control13()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            uniqueIdHidden = Me.__BuildControl__control14()
            parser.AddParsedSubObject(uniqueIdHidden)
            parser.AddParsedSubObject(New LiteralControl("    </td>" & vbCrLf & "                                            <td style=""width: 20.5%;"">" & vbCrLf & "                                                "))
            typeSelect = Me.__BuildControl__control15()
            parser.AddParsedSubObject(typeSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                                <td style=""width: 10.5%;"">" & vbCrLf & "                                                "))
            dimensionSelect = Me.__BuildControl__control19()
            parser.AddParsedSubObject(dimensionSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                          <td style=""width: 10.5%;"">" & vbCrLf & "                                                "))
            orderText = Me.__BuildControl__control22()
            parser.AddParsedSubObject(orderText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                           <td style=""width: 7%;text-align: left;padding-left: 5px;"">" & vbCrLf & "                                                "))
            activeCheck = Me.__BuildControl__control23()
            parser.AddParsedSubObject(activeCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRptDasboard() As Repeater
            Dim dashboardRepeater As New Repeater()
            Me.RptDasboard = dashboardRepeater
            dashboardRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            dashboardRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            dashboardRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            dashboardRepeater.ID = "RptDasboard"
            Return dashboardRepeater
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivDash() As HtmlGenericControl
            Dim dashDiv As New HtmlGenericControl("div")
            Me.divDash = dashDiv
            dashDiv.TemplateControl = Me
            CType(dashDiv, IAttributeAccessor).SetAttribute("style", "width: 98%; height: 98%; padding-left:2%; color: Black; margin-top: 1%; display:none;")
            dashDiv.ID = "divDash"
            Dim dashboardRepeater As Repeater
            Dim parser As IParserAccessor = dashDiv
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div style=""width: 98%; max-height: 90%; overflow-y: auto; color: Black;"">" & vbCrLf & "                  " & vbCrLf & "                       " & vbCrLf & " "))
            dashboardRepeater = Me.__BuildControlRptDasboard()
            parser.AddParsedSubObject(dashboardRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               </div>" & vbCrLf & "                        "))
            Return dashDiv
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnReset() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnReset = button
            button.TemplateControl = Me
            button.ID = "btnReset"
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Value = " Reset to Default "
            CType(button, IAttributeAccessor).SetAttribute("style", "padding: 8px;" & vbCrLf & "                        height: 30px; min-width: 100px;display:none;")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnSave = button
            button.TemplateControl = Me
            button.ID = "btnSave"
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Value = " Save[Alt+S]  "
            CType(button, IAttributeAccessor).SetAttribute("style", "padding: 8px;" & vbCrLf & "                        height: 30px; min-width : 100px;")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnClose = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnClose"
            CType(button, IAttributeAccessor).SetAttribute("style", "padding: 8px;" & vbCrLf & "                        height: 30px;min-width : 100px;")
            button.Value = "Close [Alt+O]"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim usersList As DropDownList
            Dim headerDiv, dashDiv As HtmlGenericControl
            Dim resetButton, saveButton, closeButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9247, 1632, True))
            usersList = Me.__BuildControlcmbUsers()
            parser.AddParsedSubObject(usersList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10879, 464, True))
            headerDiv = Me.__BuildControltblHeaderdiv()
            parser.AddParsedSubObject(headerDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            dashDiv = Me.__BuildControldivDash()
            parser.AddParsedSubObject(dashDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11343, 449, True))
            resetButton = Me.__BuildControlbtnReset()
            parser.AddParsedSubObject(resetButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            saveButton = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl("       " & vbCrLf & "                                                     "))
            closeButton = Me.__BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                                                                                   </div>" & vbCrLf & "                </div>" & vbCrLf & "                         </div>" & vbCrLf & "                  " & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdParameter() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.UpdParameter = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            panel.ID = "UpdParameter"
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            Me.form1 = pageForm
            pageForm.ID = "form1"
            Dim manager As ScriptManager
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = Me.__BuildControlscripmanager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            panel = Me.__BuildControlUpdParameter()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            Return pageForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As theatre_usergroupwisetheatredashboardsettings_aspx)
            Me.InitializeCulture()
            Dim pageHead As HtmlHead
            Dim pageForm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            pageHead = Me.__BuildControl__control2()
            parser.AddParsedSubObject(pageHead)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <body>" & vbCrLf & "    "))
            pageForm = Me.__BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -34095917
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
