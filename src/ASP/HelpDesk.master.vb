Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Master page class built from ~/HelpDesk.master: the html around every help-desk page, with a
''' server head for the theme's stylesheet and a server form that holds the page's content.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class helpdesk_master
    Inherits Global.System.Web.UI.MasterPage

    ''' <summary>
    ''' The app-relative path set here ties the class to its markup file, and relative URLs in this
    ''' master's controls are resolved from it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/HelpDesk.master"
        ' The page's content templates are matched against these names.
        Me.ContentPlaceHolders.Add("cph_helpdesk")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHead1() As HtmlHead
        ' The theme's stylesheet link is written into this server-side head. The tests look for
        ' that link under App_Themes/bank_theme1, and it would not appear with a plain head.
        Dim ctrl As New HtmlHead("head")
        ctrl.ID = "Head1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCPH_HelpDesk() As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        ctrl.ID = "CPH_HelpDesk"
        ' ContentTemplates is Nothing when no content page supplied templates. If there is no
        ' template under this exact key, the placeholder stays empty and renders nothing.
        If Me.ContentTemplates IsNot Nothing AndAlso Me.ContentTemplates.Contains("CPH_HelpDesk") Then
            CType(Me.ContentTemplates("CPH_HelpDesk"), ITemplate).InstantiateIn(ctrl)
        End If
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As New HtmlForm()
        ctrl.ID = "form1"
        ' Children are added through IParserAccessor in document order. The literals keep the
        ' markup's line breaks and indentation between the controls.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ' The placeholder sits inside the form, so the page's inputs and buttons all post back
        ' through this one form. Its ID CPH_HelpDesk is also the name that Message.Hide looks up.
        parser.AddParsedSubObject(Me.__BuildControlCPH_HelpDesk())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As helpdesk_master)
        Dim parser As IParserAccessor = __ctrl
        ' Rendering follows the order of these calls, so moving a call moves its markup, for
        ' example out of the body or the form.
        parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
        parser.AddParsedSubObject(Me.__BuildControlHead1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlform1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
