Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class insurance_billcanceldetails_aspx
        Inherits Global.Insurance_BillCancelDetails
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Insurance/BillCancelDetails.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String() {"~/Insurance/BillCancelDetails.aspx", "~/Insurance/BillCancelDetails.aspx.vb"}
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
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"">" & vbCrLf & "                        Processing.. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            Me.UpdateProgress1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "UpdateProgress1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblReceiptNo() As TextBox
            Dim ctrl As New TextBox()
            Me.lblReceiptNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblReceiptNo"
            ctrl.CssClass = "TopLabelList"
            ctrl.Width = New Unit(90.0R, UnitType.Percentage)
            CType(ctrl, IAttributeAccessor).SetAttribute("font-weight", "bold")
            ctrl.Text = ""
            ctrl.TabIndex = CShort(-1)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblReceiptDate() As TextBox
            Dim ctrl As New TextBox()
            Me.lblReceiptDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblReceiptDate"
            ctrl.CssClass = "TopLabelList"
            ctrl.Width = New Unit(90.0R, UnitType.Percentage)
            CType(ctrl, IAttributeAccessor).SetAttribute("font-weight", "bold")
            ctrl.Text = ""
            ctrl.TabIndex = CShort(-1)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCustomer() As TextBox
            Dim ctrl As New TextBox()
            Me.lblCustomer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCustomer"
            ctrl.Width = New Unit(90.0R, UnitType.Percentage)
            CType(ctrl, IAttributeAccessor).SetAttribute("font-weight", "bold")
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblChqAmt() As TextBox
            Dim ctrl As New TextBox()
            Me.lblChqAmt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblChqAmt"
            ctrl.CssClass = "TopLabelList LblAmnt"
            ctrl.Width = New Unit(90.0R, UnitType.Percentage)
            CType(ctrl, IAttributeAccessor).SetAttribute("font-weight", "bold")
            ctrl.Text = ""
            ctrl.TabIndex = CShort(-1)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span2 = ctrl
            ctrl.ID = "Span2"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; padding-right: 10px; font-weight: bold; cursor: default;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Cheque/DD No :"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltdcheque() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Me.tdcheque = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "tdcheque"
            Dim span As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            span = Me.__BuildControlSpan2()
            parser.AddParsedSubObject(span)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan5() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span5 = ctrl
            ctrl.ID = "Span5"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; padding-right: 10px; font-weight: bold; cursor: default;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Bank Ref # :"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltdbank() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Me.tdbank = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "tdbank"
            Dim span As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            span = Me.__BuildControlSpan5()
            parser.AddParsedSubObject(span)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblChqNo() As TextBox
            Dim ctrl As New TextBox()
            Me.lblChqNo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblChqNo"
            ctrl.Width = New Unit(90.0R, UnitType.Percentage)
            ctrl.CssClass = "TopLabelList"
            CType(ctrl, IAttributeAccessor).SetAttribute("font-weight", "bold")
            ctrl.TabIndex = CShort(-1)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltdvalue() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Me.tdvalue = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "tdvalue"
            Dim textBox As TextBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            textBox = Me.__BuildControllblChqNo()
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdndecimal() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdndecimal = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdndecimal"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Bold = True
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Bold = True
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As PagerSettings)
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
            __ctrl.BackColor = System.Drawing.Color.FromArgb(40, 71, 117)
            __ctrl.ForeColor = System.Drawing.Color.White
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRCENTER"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "Sl"
            field.HeaderText = "Sl#"
            Me.__BuildControl__control13(field.HeaderStyle)
            Me.__BuildControl__control14(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbMarking"
            ctrl.Visible = False
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As LinkButton = CType(sender, LinkButton)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Billno"), CultureInfo.CurrentCulture)
            target.CommandArgument = Convert.ToString(DataBinder.Eval(container, "DataItem.DetCount"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblMarking"
            ctrl.TabIndex = CShort(-1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Billno"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim linkButton As LinkButton
            Dim label As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            linkButton = Me.__BuildControl__control17()
            parser.AddParsedSubObject(linkButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            label = Me.__BuildControl__control18()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRCENTER"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
            field.HeaderText = "Bill#"
            Me.__BuildControl__control19(field.HeaderStyle)
            Me.__BuildControl__control20(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    ")
            ctrl.SetStaticString(1, " " & vbCrLf & "                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control23
            Return ctrl
        End Function

        Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(container.DataItem("Billdate")), New GenFunction().GetDateString(CDate(container.DataItem("Billdate")), "dd/MM/yyyy"), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control23()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRLEFT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
            field.HeaderText = "Bill Date"
            Me.__BuildControl__control24(field.HeaderStyle)
            Me.__BuildControl__control25(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "HDRRIGHT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As BoundField
            Dim field As New BoundField()
            field.DataField = "Rcn_Amount"
            field.HeaderText = "Paid Amount"
            Me.__BuildControl__control27(field.HeaderStyle)
            Me.__BuildControl__control28(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "HDRRIGHT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim field As New BoundField()
            field.DataField = "Rcn_Extamt"
            field.HeaderText = "Extra Amount"
            Me.__BuildControl__control30(field.HeaderStyle)
            Me.__BuildControl__control31(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "HDRRIGHT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As BoundField
            Dim field As New BoundField()
            field.DataField = "RCN_DISPUT"
            field.HeaderText = "Write Off"
            Me.__BuildControl__control33(field.HeaderStyle)
            Me.__BuildControl__control34(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "HDRRIGHT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As BoundField
            Dim field As New BoundField()
            field.DataField = "RDN_DISCOUNT"
            field.HeaderText = "Discount"
            Me.__BuildControl__control36(field.HeaderStyle)
            Me.__BuildControl__control37(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "HDRRIGHT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As BoundField
            Dim field As New BoundField()
            field.DataField = "RCN_PENDAMT"
            field.HeaderText = "Pending/Rejected Amt"
            Me.__BuildControl__control39(field.HeaderStyle)
            Me.__BuildControl__control40(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemak"
            ctrl.CssClass = "spnPatientName"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
            Return ctrl
        End Function

        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("Rcc_Remarks"), CultureInfo.CurrentCulture)
            target.ToolTip = Convert.ToString(Me.Eval("Rcc_Remarks"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As Control)
            Dim label As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  "))
            label = Me.__BuildControl__control43()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRLEFT paddingStyle"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42), Nothing)
            field.HeaderText = "Remark"
            field.ItemStyle.CssClass = "tdAlign paddingStyle"
            Me.__BuildControl__control44(field.HeaderStyle)
            Me.__BuildControl__control45(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRLEFT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control48(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As BoundField
            Dim field As New BoundField()
            field.DataField = "Rjc_Reason"
            field.HeaderText = "Reason"
            Me.__BuildControl__control47(field.HeaderStyle)
            Me.__BuildControl__control48(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SAC_ALIAS"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51
            Return ctrl
        End Function

        Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("SAC_ALIAS").ToString().Replace(".", "") & ".", CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPatientName"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control52
            Return ctrl
        End Function

        Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("Ptc_Ptname"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As Control)
            Dim aliasLabel, nameLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
            aliasLabel = Me.__BuildControl__control51()
            parser.AddParsedSubObject(aliasLabel)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                                  "))
            nameLabel = Me.__BuildControl__control52()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRLEFT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control50), Nothing)
            field.HeaderText = "Patient Name"
            field.ItemStyle.CssClass = "tdAlign"
            Me.__BuildControl__control53(field.HeaderStyle)
            Me.__BuildControl__control54(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding-left: 5px; padding-right: 5px; padding-top: 1px; padding-bottom: 1px;")
            ctrl.ID = "lblStatus"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control57
            Return ctrl
        End Function

        Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            If Me.Page.GetDataItem() IsNot Nothing Then
                target.Text = Convert.ToString(Me.Eval("StatusText"), CultureInfo.CurrentCulture)
            End If
            If Me.Page.GetDataItem() IsNot Nothing Then
                target.CssClass = Convert.ToString(Me.Eval("Classes"), CultureInfo.CurrentCulture)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Control)
            Dim label As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            label = Me.__BuildControl__control57()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Function __ExtractValues__control56(ByVal __container As Control) As IOrderedDictionary
            Dim values As OrderedDictionary
            Dim lblStatus As Label = CType(__container.FindControl("lblStatus"), Label)
            values = New OrderedDictionary()
            If lblStatus IsNot Nothing Then
                values("StatusText") = lblStatus.Text
            End If
            If lblStatus IsNot Nothing Then
                values("Classes") = lblStatus.CssClass
            End If
            Return values
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "HDRLEFT"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "tdAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control56), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control56))
            field.HeaderText = "Status"
            Me.__BuildControl__control58(field.HeaderStyle)
            Me.__BuildControl__control59(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    Cancel " & vbCrLf & "                                    <input type=""checkbox"" id=""chkAll""  class=""chkAll"" />" & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkCancel"
            ctrl.CssClass = "chk"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As Control)
            Dim checkBox As CheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                    "))
            checkBox = Me.__BuildControl__control63()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control65(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(6.0R, UnitType.Percentage)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(6.0R, UnitType.Percentage)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "txtAlign"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As TemplateField
            Dim field As New TemplateField()
            field.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control61))
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62), Nothing)
            field.HeaderText = "Cancel"
            Me.__BuildControl__control64(field.HeaderStyle)
            Me.__BuildControl__control66(field.HeaderStyle)
            Me.__BuildControl__control65(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrccslno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control69
            Return ctrl
        End Function

        Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("rcc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidbmcslno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control70
            Return ctrl
        End Function

        Public Sub __DataBinding__control70(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("ModuleSlno"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrcnsl"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control71
            Return ctrl
        End Function

        Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("rcn_sl"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrcnamt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control72
            Return ctrl
        End Function

        Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("rcn_amount"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrcnpendamt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control73
            Return ctrl
        End Function

        Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("rcn_pendamt"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidrcnextamt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control74
            Return ctrl
        End Function

        Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("rcn_extamt"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidmodules"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control75
            Return ctrl
        End Function

        Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("Modules"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPKValue"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control76
            Return ctrl
        End Function

        Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(container.DataItem("TRC_PKSLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidEntdate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control77
            Return ctrl
        End Function

        Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.Value = Convert.ToString(CDate(container.DataItem("Rcd_Entereddate")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control68(ByVal __ctrl As Control)
            Dim hidRccSlno, hidBmcSlno, hidRcnSl, hidRcnAmt, hidRcnPendAmt, hidRcnExtAmt, hidModules, hidPKValue, hidEntdate As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
            hidRccSlno = Me.__BuildControl__control69()
            parser.AddParsedSubObject(hidRccSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidBmcSlno = Me.__BuildControl__control70()
            parser.AddParsedSubObject(hidBmcSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidRcnSl = Me.__BuildControl__control71()
            parser.AddParsedSubObject(hidRcnSl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidRcnAmt = Me.__BuildControl__control72()
            parser.AddParsedSubObject(hidRcnAmt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidRcnPendAmt = Me.__BuildControl__control73()
            parser.AddParsedSubObject(hidRcnPendAmt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidRcnExtAmt = Me.__BuildControl__control74()
            parser.AddParsedSubObject(hidRcnExtAmt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidModules = Me.__BuildControl__control75()
            parser.AddParsedSubObject(hidModules)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidPKValue = Me.__BuildControl__control76()
            parser.AddParsedSubObject(hidPKValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidEntdate = Me.__BuildControl__control77()
            parser.AddParsedSubObject(hidEntdate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control78(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control79(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(5.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control68), Nothing)
            Me.__BuildControl__control78(field.HeaderStyle)
            Me.__BuildControl__control79(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control15())
            __ctrl.Add(Me.__BuildControl__control21())
            __ctrl.Add(Me.__BuildControl__control26())
            __ctrl.Add(Me.__BuildControl__control29())
            __ctrl.Add(Me.__BuildControl__control32())
            __ctrl.Add(Me.__BuildControl__control35())
            __ctrl.Add(Me.__BuildControl__control38())
            __ctrl.Add(Me.__BuildControl__control41())
            __ctrl.Add(Me.__BuildControl__control46())
            __ctrl.Add(Me.__BuildControl__control49())
            __ctrl.Add(Me.__BuildControl__control55())
            __ctrl.Add(Me.__BuildControl__control60())
            __ctrl.Add(Me.__BuildControl__control67())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Bold = True
            __ctrl.ForeColor = System.Drawing.Color.FromArgb(51, 51, 51)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control81(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = System.Drawing.Color.FromArgb(233, 231, 226)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = System.Drawing.Color.FromArgb(80, 108, 140)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control83(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = System.Drawing.Color.FromArgb(255, 253, 248)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control84(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = System.Drawing.Color.FromArgb(111, 141, 174)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldgLIBatch() As GridView
            Dim ctrl As New GridView()
            Me.dgLIBatch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dgLIBatch"
            ctrl.CssClass = "CommonTable"
            ctrl.CellPadding = 0
            ctrl.AutoGenerateColumns = False
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 5px; margin-bottom: 5px;")
            ctrl.GridLines = GridLines.None
            ctrl.Width = New Unit(99.0R, UnitType.Percentage)
            ctrl.DataKeyNames = New String() {"RCC_slno"}
            Me.__BuildControl__control4(ctrl.RowStyle)
            Me.__BuildControl__control5(ctrl.AlternatingRowStyle)
            Me.__BuildControl__control6(ctrl.EditRowStyle)
            Me.__BuildControl__control7(ctrl.FooterStyle)
            Me.__BuildControl__control8(ctrl.HeaderStyle)
            Me.__BuildControl__control9(ctrl.PagerSettings)
            Me.__BuildControl__control10(ctrl.PagerStyle)
            Me.__BuildControl__control11(ctrl.Columns)
            Me.__BuildControl__control80(ctrl.SelectedRowStyle)
            Me.__BuildControl__control81(ctrl.SortedAscendingCellStyle)
            Me.__BuildControl__control82(ctrl.SortedAscendingHeaderStyle)
            Me.__BuildControl__control83(ctrl.SortedDescendingCellStyle)
            Me.__BuildControl__control84(ctrl.SortedDescendingHeaderStyle)
            AddHandler ctrl.RowDataBound, AddressOf Me.dgLIBatch_RowDataBound
            AddHandler ctrl.RowCommand, AddressOf Me.dgLIBatch_RowCommand
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivNoContent() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivNoContent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivNoContent"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 244px; top: 100px; left: -20px; display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPaidamt() As Label
            Dim ctrl As New Label()
            Me.lblPaidamt = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPaidamt"
            ctrl.Font.Bold = True
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblExtraamt() As Label
            Dim ctrl As New Label()
            Me.lblExtraamt = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblExtraamt"
            ctrl.Font.Bold = True
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblwriteoff() As Label
            Dim ctrl As New Label()
            Me.lblwriteoff = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblwriteoff"
            ctrl.Font.Bold = True
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbldiscount() As Label
            Dim ctrl As New Label()
            Me.lbldiscount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbldiscount"
            ctrl.Font.Bold = True
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblpending() As Label
            Dim ctrl As New Label()
            Me.lblpending = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblpending"
            ctrl.Font.Bold = True
            ctrl.CssClass = "TopLabelList"
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Finished"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkFinish() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkFinish = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkFinish"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidFinish() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidFinish = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFinish"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 4px;")
            Dim checkBox As CheckBox
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            checkBox = Me.__BuildControlchkFinish()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            hidden = Me.__BuildControlhidFinish()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control85(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control86())
            __ctrl.Add(Me.__BuildControl__control87())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltrfinish() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.trfinish = ctrl
            ctrl.ID = "trfinish"
            Me.__BuildControl__control85(ctrl.Cells)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Reason" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRemark() As TextBox
            Dim ctrl As New TextBox()
            Me.txtRemark = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRemark"
            ctrl.CssClass = "Mandatory"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(685.0R, UnitType.Pixel)
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "textLimit(this,100);return false")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event);")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 4px;")
            Dim textBox As TextBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            textBox = Me.__BuildControltxtRemark()
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control88(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control89())
            __ctrl.Add(Me.__BuildControl__control90())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltrreasonrow() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.trreasonrow = ctrl
            ctrl.ID = "trreasonrow"
            Me.__BuildControl__control88(ctrl.Cells)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Remarks" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFinRemarks() As TextBox
            Dim ctrl As New TextBox()
            Me.txtFinRemarks = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFinRemarks"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(685.0R, UnitType.Pixel)
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return CheckLength() && ValidAlphabet(event);")
            ctrl.CssClass = "Mandatory"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 4px;")
            Dim textBox As TextBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            textBox = Me.__BuildControltxtFinRemarks()
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control91(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control92())
            __ctrl.Add(Me.__BuildControl__control93())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltrremarksrow() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.trremarksrow = ctrl
            ctrl.ID = "trremarksrow"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display:normal")
            Me.__BuildControl__control91(ctrl.Cells)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlToolDiv() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.ToolDiv = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ToolDiv"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box;margin-top:2px;color:black;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
            Dim paidLabel, extraLabel, writeOffLabel, discountLabel, pendingLabel As Label
            Dim finishRow, reasonRow, remarksRow As HtmlTableRow
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 873, True))
            paidLabel = Me.__BuildControllblPaidamt()
            parser.AddParsedSubObject(paidLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%;text-align: right;"">" & vbCrLf & "                                            "))
            extraLabel = Me.__BuildControllblExtraamt()
            parser.AddParsedSubObject(extraLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                          <td style=""width:10%;text-align: right;"">" & vbCrLf & "                                            "))
            writeOffLabel = Me.__BuildControllblwriteoff()
            parser.AddParsedSubObject(writeOffLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                          <td style=""width: 10%;text-align: right;"">" & vbCrLf & "                                            "))
            discountLabel = Me.__BuildControllbldiscount()
            parser.AddParsedSubObject(discountLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                          <td style=""width: 10%;text-align: right;"">" & vbCrLf & "                                            "))
            pendingLabel = Me.__BuildControllblpending()
            parser.AddParsedSubObject(pendingLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        "))
            finishRow = Me.__BuildControltrfinish()
            parser.AddParsedSubObject(finishRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            reasonRow = Me.__BuildControltrreasonrow()
            parser.AddParsedSubObject(reasonRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            remarksRow = Me.__BuildControltrremarksrow()
            parser.AddParsedSubObject(remarksRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                    </table>" & vbCrLf & vbCrLf & "                  " & vbCrLf & vbCrLf & "                  " & vbCrLf & vbCrLf & "                          " & vbCrLf & "                " & vbCrLf & "                "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBox1() As TextBox
            Dim ctrl As New TextBox()
            Me.TextBox1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBox1"
            ctrl.CssClass = "Multiple"
            ctrl.ReadOnly = True
            ctrl.Width = New Unit(20.0R, UnitType.Pixel)
            ctrl.TabIndex = CShort(-1)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtnSave() As Button
            Dim ctrl As New Button()
            Me.BtnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BtnSave"
            ctrl.Text = "Save[Alt+S]"
            ctrl.AccessKey = "S"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", " height: 30px; width: 100px;")
            ctrl.TabIndex = CShort(4)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim receiptNoBox As TextBox
            Dim noContentDiv, toolDivCtrl As HtmlGenericControl
            Dim lockedBox As TextBox
            Dim saveButton As Button
            Dim receiptDateBox, customerBox, chequeAmountBox As TextBox
            Dim chequeCell, bankCell, valueCell As HtmlTableCell
            Dim decimalHidden As HtmlInputHidden
            Dim batchGrid As GridView
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(873, 543, True))
            receiptNoBox = Me.__BuildControllblReceiptNo()
            parser.AddParsedSubObject(receiptNoBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                              <td style=""text-align:left;"">" & vbCrLf & "                                Receipt Date " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            receiptDateBox = Me.__BuildControllblReceiptDate()
            parser.AddParsedSubObject(receiptDateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                              Customer Name " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                " & vbCrLf & "                                "))
            customerBox = Me.__BuildControllblCustomer()
            parser.AddParsedSubObject(customerBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align:right;"">" & vbCrLf & "                                Receipt Amount " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            chequeAmountBox = Me.__BuildControllblChqAmt()
            parser.AddParsedSubObject(chequeAmountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            "))
            chequeCell = Me.__BuildControltdcheque()
            parser.AddParsedSubObject(chequeCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            bankCell = Me.__BuildControltdbank()
            parser.AddParsedSubObject(bankCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            valueCell = Me.__BuildControltdvalue()
            parser.AddParsedSubObject(valueCell)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "                " & vbCrLf & vbCrLf & "                " & vbCrLf & "                "))
            decimalHidden = Me.__BuildControlhdndecimal()
            parser.AddParsedSubObject(decimalHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div id=""divDetails"" class=""LGBorder"" style=""width: 100%;box-sizing:border-box;margin-top:2px;"">" & vbCrLf & "                    "))
            batchGrid = Me.__BuildControldgLIBatch()
            parser.AddParsedSubObject(batchGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            noContentDiv = Me.__BuildControlDivNoContent()
            parser.AddParsedSubObject(noContentDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "             " & vbCrLf & vbCrLf & "                "))
            toolDivCtrl = Me.__BuildControlToolDiv()
            parser.AddParsedSubObject(toolDivCtrl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1416, 286, True))
            lockedBox = Me.__BuildControlTextBox1()
            parser.AddParsedSubObject(lockedBox)
            parser.AddParsedSubObject(New LiteralControl("&nbsp;Invoice locked</span>" & vbCrLf & vbCrLf & "                                   "))
            saveButton = Me.__BuildControlBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             " & vbCrLf & "                       " & vbCrLf & "                      " & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            ctrl.ID = "UpdatePanel1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDailyVisitEntry() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.DailyVisitEntry = ctrl
            ctrl.ID = "DailyVisitEntry"
            ctrl.Method = "post"
            Dim scriptManager As ScriptManager
            Dim updateProgress As UpdateProgress
            Dim updatePanel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "        "))
            updateProgress = Me.__BuildControlUpdateProgress1()
            parser.AddParsedSubObject(updateProgress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            updatePanel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(updatePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "        <div id=""divSaveMessage"" style="""">" & vbCrLf & "            Data Saved." & vbCrLf & "         Saved." & vbCrLf & "        </div>" & vbCrLf & "        <div id=""divErrorMessage"" style="""">" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As insurance_billcanceldetails_aspx)
            Me.InitializeCulture()
            Dim form As HtmlForm = Me.__BuildControlDailyVisitEntry()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(form)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 1702, 8248, True)
            __w.Write(Me.txtFinRemarks.ClientID)
            Me.WriteUTF8ResourceString(__w, 9950, 3167, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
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
            Return -2021622478
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
