' Stand-in for the Telerik.Web.UI controls that the trend report page uses: only the members it
' calls, written from those calls. Skins and Ajax requests are not rebuilt: the ajax controls keep
' their settings and render their children, and the combo box renders a plain select.
Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer

        ' Writes the stand-in's client script (RadComboBox.js) once, where the page places the manager.
        Protected Overrides Sub Render(writer As HtmlTextWriter)
            Using reader As New IO.StreamReader(GetType(RadScriptManager).Assembly.GetManifestResourceStream("RadComboBox.js"))
                writer.Write("<script type=""text/javascript"">" & reader.ReadToEnd() & "</script>")
            End Using
        End Sub
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits ObjectModel.Collection(Of AjaxSetting)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits ObjectModel.Collection(Of AjaxUpdatedControl)
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Enum RadComboBoxFilter
        Contains
    End Enum

    Public Class RadComboBoxItem
        Inherits Control

        Public Property Text As String
        Public Property Value As String
        Public Property Selected As Boolean
    End Class

    Public Class RadComboBoxItemCollection
        Inherits ObjectModel.Collection(Of RadComboBoxItem)
    End Class

    ' Renders a select of its items, the selected one chosen; the client script gives it the
    ' client object that $find returns and calls OnClientSelectedIndexChanged after a pick.
    Public Class RadComboBox
        Inherits WebControl

        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean
        Public Property Filter As RadComboBoxFilter
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean
        Public Property MaxHeight As Unit
        Public Property OnClientSelectedIndexChanged As String
        Public ReadOnly Property Items As New RadComboBoxItemCollection()

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute("data-onselectedindexchanged", OnClientSelectedIndexChanged)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each item In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub
    End Class

End Namespace
