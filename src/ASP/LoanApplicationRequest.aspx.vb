' Builds the loan application request page's controls on each request. The constructor sets the
' page's virtual path. Only while the shared flag is unset, it also loads the string resource and
' wraps the list of files the page depends on. FrameworkInitialize points the page at that
' resource and calls __BuildControlTree, which sets the master page and theme and registers
' __BuildControlContent1 as the template for the CPH_HelpDesk placeholder. __BuildControlContent1
' interleaves static HTML chunks, read from the resource by offset and length, with controls from
' the __BuildControl factories, each of which also stores its control in the matching page field.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class loanapplicationrequest_aspx
    Inherits Global.LoanApplicationRequest

    ''' <summary>
    ''' Set once the shared resource and dependency fields below are filled, so later instances skip
    ''' that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the string resource that CreateResourceBasedLiteralControl slices; FrameworkInitialize
    ''' hands it to the page before any chunk is read.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped dependency list, built once and attached to every instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Runs before FrameworkInitialize, so the shared fields it fills are ready when the control
    ''' tree is built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/LoanApplicationRequest.aspx"
        ' Only the first construction enters this block; every later instance reuses the shared
        ' values.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Declaring dependencies(9) gives ten slots, indexes 0 through 9, one per file listed
            ' below.
            Dim dependencies(9) As String
            dependencies(0) = "~/UserControls/VerticalMenu.ascx"
            dependencies(1) = "~/HelpDesk.master"
            dependencies(2) = "~/UserControls/HorizontalMenu.ascx"
            dependencies(3) = "~/UserControls/HorizontalMenu.ascx.vb"
            dependencies(4) = "~/UserControls/VerticalMenu.ascx.vb"
            dependencies(5) = "~/UserControls/PELRAVIADatePicker.ascx.vb"
            dependencies(6) = "~/LoanApplicationRequest.aspx"
            dependencies(7) = "~/LoanApplicationRequest.aspx.vb"
            dependencies(8) = "~/UserControls/PelraviaDatePicker.ascx"
            dependencies(9) = "~/HelpDesk.master.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Sits outside the initialization block, so this assignment repeats on every construction.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' With False, handlers are not bound by method name, so the code-behind must attach them with
    ''' Handles, as its Page_Load does with Handles Me.Load.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The message label starts hidden in bold red; it appears only if other code sets Visible to
    ''' True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxMessageInfo() As Label
        Dim ctrl As New Label()
        ' The field is assigned before configuration, so the code-behind and this factory share
        ' the same instance.
        Me.uxMessageInfo = ctrl
        ctrl.TemplateControl = Me
        ' Called before the explicit settings below, so those settings take precedence over any
        ' stylesheet-theme skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxMessageInfo"
        ctrl.Text = "Label"
        ctrl.Visible = False
        ctrl.Font.Bold = True
        ctrl.ForeColor = System.Drawing.Color.Red
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxWhatdoyouwanttodo() As Literal
        Dim ctrl As New Literal()
        Me.uxWhatdoyouwanttodo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxWhatdoyouwanttodo"
        ctrl.Text = "What do you want to do ? :"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Text = "Open New Application"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "Modify Existing Application"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Text = "Delete An Application"
        Return item
    End Function

    ''' <summary>
    ''' Adds the four action items in display order, with "Select" at index 0. None sets Value, so
    ''' each item's Value reads back as its Text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control3())
        __ctrl.Add(Me.__BuildControl__control4())
        __ctrl.Add(Me.__BuildControl__control5())
        __ctrl.Add(Me.__BuildControl__control6())
    End Sub

    ''' <summary>
    ''' AutoPostBack makes every selection change post the form back, so the chosen action reaches
    ''' the server without a button press.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxdpWhatdouwanttodo() As DropDownList
        Dim ctrl As New DropDownList()
        Me.uxdpWhatdouwanttodo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxdpWhatdouwanttodo"
        ctrl.CssClass = "input"
        ctrl.AutoPostBack = True
        ctrl.Font.Bold = True
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden text box; while Visible is False it is not rendered, though it still exists on the
    ''' server.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxAppId() As TextBox
        Dim ctrl As New TextBox()
        Me.uxAppId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAppId"
        ctrl.CssClass = "input"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxRequestId() As Literal
        Dim ctrl As New Literal()
        Me.uxRequestId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxRequestId"
        ctrl.Text = "Request ID :"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxtxtRequestID() As TextBox
        Dim ctrl As New TextBox()
        Me.uxtxtRequestID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxtxtRequestID"
        ctrl.CssClass = "input"
        ' The keypress handler returns IsNumberKey()'s result, and a false return cancels the
        ' keystroke in the browser.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return IsNumberKey();")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fixed 40 by 23 pixel button beside the request ID box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxGo() As Button
        Dim ctrl As New Button()
        Me.uxGo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxGo"
        ctrl.CssClass = "gobutton submit"
        ctrl.Text = "Go"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ctrl.Height = New Unit(23.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Another hidden text box, built the same way as uxAppId.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxId() As TextBox
        Dim ctrl As New TextBox()
        Me.uxId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxId"
        ctrl.CssClass = "input"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxLoanTypeLiteral() As Literal
        Dim ctrl As New Literal()
        Me.uxLoanTypeLiteral = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxLoanTypeLiteral"
        ctrl.Text = "Loan Type :"
        Return ctrl
    End Function

    ''' <summary>
    ''' The placeholder carries Value "0" and is preselected, so an untouched list reports "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "----Select Loan Type----"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control8())
    End Sub

    ''' <summary>
    ''' AppendDataBoundItems is True, so binding loan types later adds them after the placeholder
    ''' instead of replacing it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxLoanType() As DropDownList
        Dim ctrl As New DropDownList()
        Me.uxLoanType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxLoanType"
        ctrl.CssClass = "input"
        ctrl.CausesValidation = True
        ctrl.EnableTheming = True
        ctrl.Font.Bold = True
        ' Set as a raw Style attribute, so it renders as an inline style and only changes how text
        ' looks, not the submitted value.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-transform: uppercase")
        ctrl.Width = New Unit(310.0R, UnitType.Pixel)
        ctrl.AppendDataBoundItems = True
        Me.__BuildControl__control7(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxApplicationDateLiteral() As Literal
        Dim ctrl As New Literal()
        Me.uxApplicationDateLiteral = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxApplicationDateLiteral"
        ctrl.Text = "Application Date :"
        Return ctrl
    End Function

    ''' <summary>
    ''' The date picker is a user control, so it is attached with InitializeAsUserControl on the
    ''' page rather than TemplateControl, and it gets no skin call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxApplicationDate() As usercontrols_tssipldatepicker_ascx
        Dim ctrl As New usercontrols_tssipldatepicker_ascx()
        Me.uxApplicationDate = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "uxApplicationDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxLoanAmountLiteral() As Literal
        Dim ctrl As New Literal()
        Me.uxLoanAmountLiteral = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxLoanAmountLiteral"
        ctrl.Text = "Loan amount :"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxLoanAmount() As TextBox
        Dim ctrl As New TextBox()
        Me.uxLoanAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxLoanAmount"
        ctrl.CssClass = "input"
        ' Keypress filtering uses MaskMoney with the event object, unlike the numeric boxes that
        ' call IsNumberKey() without arguments.
        CType(ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return MaskMoney(event);")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxPeriodLiteral() As Literal
        Dim ctrl As New Literal()
        Me.uxPeriodLiteral = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxPeriodLiteral"
        ctrl.Text = "Period(In Months) :"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxPeriod() As TextBox
        Dim ctrl As New TextBox()
        Me.uxPeriod = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPeriod"
        ctrl.CssClass = "input"
        ctrl.AutoPostBack = True
        ' MaxLength 3 limits input to three characters; with digits only, the largest period is
        ' 999 months. The browser enforces this limit, and AutoPostBack posts the form back when
        ' the text changes.
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return IsNumberKey();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxExpiryDatesLiteral() As Literal
        Dim ctrl As New Literal()
        Me.uxExpiryDatesLiteral = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxExpiryDatesLiteral"
        ctrl.Text = "Expiry Dates :"
        Return ctrl
    End Function

    ''' <summary>
    ''' Built the same way as uxApplicationDate, as a second, independent picker instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxExpiryDate() As usercontrols_tssipldatepicker_ascx
        Dim ctrl As New usercontrols_tssipldatepicker_ascx()
        Me.uxExpiryDate = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "uxExpiryDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxSave() As Button
        Dim ctrl As New Button()
        Me.uxSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxSave"
        ' The class is written as a raw attribute rather than through CssClass, so it renders
        ' exactly as given.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
        ctrl.Text = "Submit"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxUpdate() As Button
        Dim ctrl As New Button()
        Me.uxUpdate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxUpdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
        ctrl.Text = "Update"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxDelete() As Button
        Dim ctrl As New Button()
        Me.uxDelete = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDelete"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
        ' Delete posts back without running page validators, so it works even when the form fields
        ' are invalid.
        ctrl.CausesValidation = False
        ctrl.Text = "Delete"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxCancel() As Button
        Dim ctrl As New Button()
        Me.uxCancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancel"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
        ' Cancel also skips validation, the same as Delete.
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    ''' <summary>
    ''' Order matters: each AddParsedSubObject call appends a child, so the sequence here is the
    ''' render order of the HTML and controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Each resource chunk is an offset and length into the string resource. Each offset equals
        ' the previous offset plus its length, for example 0 plus 792 gives 792, then 792 plus 610
        ' gives 1402.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 792, True))
        parser.AddParsedSubObject(Me.__BuildControluxMessageInfo())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(792, 610, True))
        parser.AddParsedSubObject(Me.__BuildControluxWhatdoyouwanttodo())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1402, 304, True))
        parser.AddParsedSubObject(Me.__BuildControluxdpWhatdouwanttodo())
        ' Short inline whitespace is written as a literal here instead of being read from the
        ' resource.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxAppId())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1706, 321, True))
        parser.AddParsedSubObject(Me.__BuildControluxRequestId())
        ' Closes the caption cell and opens a left-aligned cell, so the next control sits in the
        ' value column.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""text-align: left"">" & vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxtxtRequestID())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxGo())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxId())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2027, 329, True))
        parser.AddParsedSubObject(Me.__BuildControluxLoanTypeLiteral())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2356, 304, True))
        parser.AddParsedSubObject(Me.__BuildControluxLoanType())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2660, 329, True))
        parser.AddParsedSubObject(Me.__BuildControluxApplicationDateLiteral())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""text-align: left"">" & vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxApplicationDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2989, 329, True))
        parser.AddParsedSubObject(Me.__BuildControluxLoanAmountLiteral())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3318, 301, True))
        parser.AddParsedSubObject(Me.__BuildControluxLoanAmount())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3619, 317, True))
        parser.AddParsedSubObject(Me.__BuildControluxPeriodLiteral())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3936, 301, True))
        parser.AddParsedSubObject(Me.__BuildControluxPeriod())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4237, 349, True))
        parser.AddParsedSubObject(Me.__BuildControluxExpiryDatesLiteral())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""text-align: left"">" & vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxExpiryDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4586, 525, True))
        parser.AddParsedSubObject(Me.__BuildControluxSave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxUpdate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxDelete())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        parser.AddParsedSubObject(Me.__BuildControluxCancel())
        ' The final chunk starts at 5111 and runs 833 characters, ending at 5944.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5111, 833, True))
    End Sub

    ''' <summary>
    ''' Sets the master page and theme first. The content template is only registered here, and it
    ''' is built later into the master's placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As loanapplicationrequest_aspx)
        __ctrl.MasterPageFile = "~/HelpDesk.master"
        __ctrl.Theme = "bank_theme1"
        ' Culture is initialized before the content template is registered.
        Me.InitializeCulture()
        ' The placeholder name must match a ContentPlaceHolder in the master page, or the content
        ' has nowhere to go.
        Me.AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' The page's own children hold only this line break; all visible markup comes through the
        ' content template.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The string resource pointer must be set before __BuildControlTree, because the chunks added
    ''' during the tree build read from it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so posted and query-string values are checked when they are
        ' first read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 645715575
    End Function

    ''' <summary>
    ''' Delegates the whole request to the base page's processing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
