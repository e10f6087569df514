' Stand-in for Telerik.Web.UI: a small working replacement for the Telerik controls that the Edit
' Password Generator Policy page uses, with only the members that the page calls. AJAX is not
' rebuilt, so postbacks stay full postbacks. No control here is a naming container, so the page's
' script finds its controls by their plain ids.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Namespace Telerik.Web.UI

    ''' <summary>
    ''' Only the tab strip and the multipage do any work here: the tab strip posts its selected
    ''' index in a hidden field and passes it to the multipage while post data loads, and each other
    ''' control keeps only what the page sets on it.
    ''' </summary>
    Public Enum TabStripOrientation
        HorizontalTop
    End Enum

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer

        ''' <summary>
        ''' This renders nothing, unlike Telerik's script manager, so no script references reach the
        ''' page and AsyncPostBackTimeout has no effect.
        ''' </summary>
        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    ''' <summary>A div holding its children.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadTab
        Inherits Control

        Public Property Text As String
    End Class

    Public Class RadTabCollection
        Inherits Collection(Of RadTab)
    End Class

    Public Class RadPageView
        Inherits Panel
    End Class

    ''' <summary>Renders every page view, only the selected one shown, so all their fields post.</summary>
    Public Class RadMultiPage
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Public Property SelectedIndex As Integer

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Dim index As Integer = 0
            For Each child As Control In Controls
                Dim view = TryCast(child, RadPageView)
                If view IsNot Nothing Then
                    If index <> SelectedIndex Then view.Style("display") = "none"
                    index += 1
                End If
                child.RenderControl(writer)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Renders its tabs. A click shows the page view at the same index of the multipage named by
    ''' MultiPageID, in the browser; the index posts back in a hidden field named after the strip.
    ''' </summary>
    Public Class RadTabStrip
        Inherits WebControl
        Implements IPostBackDataHandler

        Private Const SelectScript As String =
            "<style>a.rtsLink { display: inline-block; padding: 4px 10px; border: 1px solid #999; text-decoration: none; }" &
            " a.rtsSelected { font-weight: bold; background: #ddd; }</style>" & vbCrLf &
            "<script type=""text/javascript"">" & vbCrLf &
            "function RadTabStrip_Select(link, multiPageId, index) {" & vbCrLf &
            "    var strip = link.parentNode, links = strip.getElementsByTagName('a'), views = document.getElementById(multiPageId).children;" & vbCrLf &
            "    strip.getElementsByTagName('input')[0].value = index;" & vbCrLf &
            "    for (var i = 0; i < links.length; i++) links[i].className = i == index ? 'rtsLink rtsSelected' : 'rtsLink';" & vbCrLf &
            "    for (var i = 0; i < views.length; i++) views[i].style.display = i == index ? '' : 'none';" & vbCrLf &
            "    return false;" & vbCrLf &
            "}" & vbCrLf &
            "</script>"

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        ''' <summary>
        ''' Orientation, Skin and CausesValidation are stored but never read, and the enum offers
        ''' only HorizontalTop, while Telerik styles tabs by skin and also lays them out vertically
        ''' or along the bottom.
        ''' </summary>
        Public Property Orientation As TabStripOrientation
        Public Property SelectedIndex As Integer
        Public Property MultiPageID As String
        Public Property Skin As String
        Public Property CausesValidation As Boolean
        Public ReadOnly Property Tabs As New RadTabCollection()

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            SelectedIndex = Integer.Parse(postCollection(postDataKey))
            DirectCast(NamingContainer.FindControl(MultiPageID), RadMultiPage).SelectedIndex = SelectedIndex
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadTabStrip), "Select", SelectScript, False)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "hidden")
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Value, SelectedIndex.ToString())
            writer.RenderBeginTag(HtmlTextWriterTag.Input)
            writer.RenderEndTag()
            Dim multiPageClientID = NamingContainer.FindControl(MultiPageID).ClientID
            For index = 0 To Tabs.Count - 1
                writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
                writer.AddAttribute(HtmlTextWriterAttribute.Class, If(index = SelectedIndex, "rtsLink rtsSelected", "rtsLink"))
                writer.AddAttribute(HtmlTextWriterAttribute.Onclick, String.Format("return RadTabStrip_Select(this, '{0}', {1});", multiPageClientID, index))
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                writer.WriteEncodedText(Tabs(index).Text)
                writer.RenderEndTag()
            Next
        End Sub
    End Class

End Namespace
