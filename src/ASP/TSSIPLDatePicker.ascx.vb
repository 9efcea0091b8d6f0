Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' User control class built from ~/UserControls/TSSIPLDatePicker.ascx: the date picker, a text box
''' that takes the date.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class usercontrols_tssipldatepicker_ascx
    Inherits Global.System.Web.UI.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/UserControls/TSSIPLDatePicker.ascx"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControluxDate() As TextBox
        Dim ctrl As New TextBox()
        ' The theme skin is applied before the ID and CssClass are set. The skin's style values
        ' therefore come first, and the CssClass "input" set after it replaces any CssClass the
        ' skin gives.
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The naming container prefixes this ID, so two pickers render as
        ' ctl00$CPH_HelpDesk$uxApplicationDate$uxDate and ctl00$CPH_HelpDesk$uxExpiryDate$uxDate,
        ' which are the names the tests check.
        ctrl.ID = "uxDate"
        ctrl.CssClass = "input"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As usercontrols_tssipldatepicker_ascx)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.__BuildControluxDate())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
