Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class ip_bookingwaitinglist_aspx
        Inherits Global.IP_BookingWaitingList

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/IP/BookingWaitingList.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/IP/BookingWaitingList.aspx"
                dependencies(1) = "~/IP/BookingWaitingList.aspx.vb"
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
        Private Function __BuildControl__control3() As HtmlMeta
            Dim viewportMeta As New HtmlMeta()
            viewportMeta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
            viewportMeta.Name = "viewport"
            Return viewportMeta
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim pageTitle As New HtmlTitle()
            Dim parser As IParserAccessor = pageTitle
            parser.AddParsedSubObject(New LiteralControl("IP Booking Waiting List"))
            Return pageTitle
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
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim viewportMeta As HtmlMeta = Me.__BuildControl__control3()
            Dim pageTitle As HtmlTitle
            Dim styleLink, recordLink, jqueryUiLink, paginationLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(viewportMeta)
            pageTitle = Me.__BuildControl__control4()
            parser.AddParsedSubObject(pageTitle)
            styleLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(styleLink)
            recordLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(recordLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 442, True))
            jqueryUiLink = Me.__BuildControl__control7()
            parser.AddParsedSubObject(jqueryUiLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-DT-pagination.js""></script>" & vbCrLf & "  " & vbCrLf & "   " & vbCrLf & "    "))
            paginationLink = Me.__BuildControl__control8()
            parser.AddParsedSubObject(paginationLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(442, 5593, True))
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManger1 = manager
            manager.ID = "ScriptManger1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim progress As New UpdateProgress()
            UpdateProgess1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            progress.ID = "UpdateProgess1"
            Return progress
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPatientID = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtPatientID"
            input.ID = "txtPatientID"
            CType(input, IAttributeAccessor).SetAttribute("autofocusvalue", "")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            CType(input, IAttributeAccessor).SetAttribute("style", "width:94%;")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPatientName = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtPatientName"
            input.ID = "txtPatientName"
            input.Value = ""
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "3 characters are needed")
            CType(input, IAttributeAccessor).SetAttribute("style", "width:94%;")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtfrom() As HtmlInputText
            Dim input As New HtmlInputText()
            txtfrom = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtfrom"
            CType(input, IAttributeAccessor).SetAttribute("readonly", "true")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%;")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtto() As HtmlInputText
            Dim input As New HtmlInputText()
            txtto = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtto"
            CType(input, IAttributeAccessor).SetAttribute("readonly", "true")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%;")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtnShow() As Button
            Dim button As New Button()
            BtnShow = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "BtnShow"
            button.CssClass = "NewButton"
            button.AccessKey = "R"
            button.Text = " Search "
            CType(button, IAttributeAccessor).SetAttribute("style", "margin-top:0px;")
            button.ToolTip = "Search Details"
            button.Width = New Unit(90.0R, UnitType.Percentage)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6035, 2075, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""text-align:left;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, " " & vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control13
            Return literal
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("PT_NO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdPtNo"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control14
            Return hidden
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PT_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdIpNo"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control15
            Return hidden
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("IP_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdIpSlNo"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control16
            Return hidden
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("IP_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdDoCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control17
            Return hidden
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DO_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdAdmDate"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control18
            Return hidden
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("IPD_DATE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdnRoomType"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control19
            Return hidden
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("RTC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdnRtcode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control20
            Return hidden
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("RT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdnCount"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control21
            Return hidden
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HiddenField = CType(sender, HiddenField)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Count1"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(9, 8)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:left;"">" & vbCrLf & "                                          ")
            literal.SetStaticString(1, "  ")
            literal.SetStaticString(2, "  " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:left;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                         <td style=""text-align:left;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:left;"">" & vbCrLf & "                                          Dr ")
            literal.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:left;"">                                          " & vbCrLf & "                                          ")
            literal.SetStaticString(6, vbCrLf & "                                        " & vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                         <td style=""text-align:left;"">       " & vbCrLf & "                                           ")
            literal.SetStaticString(7, vbCrLf & "                                         </td>" & vbCrLf & "                                    " & vbCrLf & "                                         <td style=""text-align:left;"">  " & vbCrLf & "                                          ")
            literal.SetStaticString(8, vbCrLf & "                                         </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align:left;"" class=""status"">" & vbCrLf & "                                         ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control22
            Return literal
        End Function

        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("SAC_ALIAS"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("PTC_PTNAME"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("IPD_BOOKED"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(Container.DataItem("IPD_BOOKEDFOR"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Container.DataItem("DOC_NAME"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, Convert.ToString(Container.DataItem("RTC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, Convert.ToString(IIf(Container.DataItem("IPC_OCCUPBY") = "P", "Patient", "Bystander"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, Convert.ToString(IIf(Container.DataItem("IPC_PRIORITY") = "H", "High", "Low"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ListItem
            Dim item As New ListItem()
            item.Value = "B"
            item.Text = "Booked"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ListItem
            Dim item As New ListItem()
            item.Value = "C"
            item.Text = "Cancelled"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlSelect
            Dim statusSelect As New HtmlSelect()
            statusSelect.TemplateControl = Me
            statusSelect.Name = "cmbBookingStatus"
            statusSelect.ID = "cmbBookingStatus"
            CType(statusSelect, IAttributeAccessor).SetAttribute("style", "width:80%")
            Dim bookedItem As ListItem = Me.__BuildControl__control24()
            Dim cancelledItem As ListItem
            Dim parser As IParserAccessor = statusSelect
            parser.AddParsedSubObject(bookedItem)
            cancelledItem = Me.__BuildControl__control25()
            parser.AddParsedSubObject(cancelledItem)
            ' Mono's HtmlSelect empties Items on DataBind even with no DataSource: bind the two options back in.
            statusSelect.DataSource = New ListItem() {bookedItem, cancelledItem}
            statusSelect.DataTextField = "Text"
            statusSelect.DataValueField = "Value"
            Return statusSelect
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control13()
            Dim rowCells As DataBoundLiteralControl
            Dim statusSelect As HtmlSelect
            Dim ptNoField, ipNoField, ipSlNoField, doCodeField, admDateField, roomTypeField, rtCodeField, countField As HiddenField
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            ptNoField = Me.__BuildControl__control14()
            parser.AddParsedSubObject(ptNoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ipNoField = Me.__BuildControl__control15()
            parser.AddParsedSubObject(ipNoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ipSlNoField = Me.__BuildControl__control16()
            parser.AddParsedSubObject(ipSlNoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            doCodeField = Me.__BuildControl__control17()
            parser.AddParsedSubObject(doCodeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            admDateField = Me.__BuildControl__control18()
            parser.AddParsedSubObject(admDateField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                              "))
            roomTypeField = Me.__BuildControl__control19()
            parser.AddParsedSubObject(roomTypeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                              "))
            rtCodeField = Me.__BuildControl__control20()
            parser.AddParsedSubObject(rtCodeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                              "))
            countField = Me.__BuildControl__control21()
            parser.AddParsedSubObject(countField)
            rowCells = Me.__BuildControl__control22()
            parser.AddParsedSubObject(rowCells)
            statusSelect = Me.__BuildControl__control23()
            parser.AddParsedSubObject(statusSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptIpRomBook() As Repeater
            Dim bookingRepeater As New Repeater()
            rptIpRomBook = bookingRepeater
            bookingRepeater.TemplateControl = Me
            bookingRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            bookingRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            bookingRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26))
            bookingRepeater.ID = "rptIpRomBook"
            Return bookingRepeater
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim button As New Button()
            btSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btSave"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.Text = "Save [Alt+S]"
            button.AccessKey = "s"
            button.ToolTip = "Save  [Alt+S]"
            CType(button, IAttributeAccessor).SetAttribute("Style", "height:30px;" & vbCrLf & "                            width: 100px;")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As Button
            Dim button As New Button()
            btnClose = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnClose"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.Text = "Close [Alt+O]"
            button.AccessKey = "O"
            button.ToolTip = "Close"
            CType(button, IAttributeAccessor).SetAttribute("Style", "font-weight: bold;height:30px; width: 100px;")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnadvsav() As HtmlInputButton
            Dim button As New HtmlInputButton()
            btnadvsav = button
            button.TemplateControl = Me
            button.ID = "btnadvsav"
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.Value = "button"
            CType(button, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim patientIdText, patientNameText, fromText, toText As HtmlInputText
            Dim showButton As Button
            Dim bookingRepeater As Repeater
            Dim saveButton, closeButton As Button
            Dim advSaveButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8110, 783, True))
            patientIdText = Me.__BuildControltxtPatientID()
            parser.AddParsedSubObject(patientIdText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8893, 441, True))
            patientNameText = Me.__BuildControltxtPatientName()
            parser.AddParsedSubObject(patientNameText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9334, 385, True))
            fromText = Me.__BuildControltxtfrom()
            parser.AddParsedSubObject(fromText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                             </td>" & vbCrLf & "                               <td>" & vbCrLf & "                         To" & vbCrLf & "                         </td >" & vbCrLf & "                           <td>" & vbCrLf & "                                 "))
            toText = Me.__BuildControltxtto()
            parser.AddParsedSubObject(toText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                             </td>" & vbCrLf & "                                                  <td>" & vbCrLf & "                                            " & vbCrLf & "                                                     "))
            showButton = Me.__BuildControlBtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9719, 475, True))
            bookingRepeater = Me.__BuildControlrptIpRomBook()
            parser.AddParsedSubObject(bookingRepeater)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10194, 463, True))
            saveButton = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  </td>" & vbCrLf & "                                  <td>" & vbCrLf & "                                       "))
            closeButton = Me.__BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            advSaveButton = Me.__BuildControlbtnadvsav()
            parser.AddParsedSubObject(advSaveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  </td>" & vbCrLf & "                              </tr>" & vbCrLf & "                          </table>" & vbCrLf & "                       " & vbCrLf & vbCrLf & vbCrLf & "                       " & vbCrLf & "                   " & vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "          " & vbCrLf & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            panel.ID = "UpdatePanel1"
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10657, 288, True))
            manager = Me.__BuildControlScriptManger1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            progress = Me.__BuildControlUpdateProgess1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            panel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return pageForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ip_bookingwaitinglist_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim pageForm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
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
            Return 29135280
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
