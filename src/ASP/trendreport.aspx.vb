' Builds the server control tree for the password reset portal's trend report page and renders a
' page whose chart is drawn in the browser by client script. FrameworkInitialize points the page
' at the shared string resource, then __BuildControlTree nests the head, form and panel builders.
' Each builder creates one control, often stores it in an inherited field, and appends its
' children in markup order with AddParsedSubObject. Two code blocks replace their normal rendering
' with methods that write script. That script mixes byte slices of the string resource with
' session values, a query value and the ClientIDs of the chart option controls. The graph type,
' stacking, theme and duration controls all call the client function redrawChart when they change.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class admin_passwordresetportal_reporting_trendreport_aspx
    Inherits Global.admin_passwordresetportal_reporting_trendreport
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared across every instance of the page in the app domain. The constructor fills these
    ''' three fields on first construction and later instances reuse them, so the string resource
    ''' and dependency list are read once rather than per request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource. FrameworkInitialize points each instance at it, and both
    ''' code block render methods copy byte ranges out of it with WriteUTF8ResourceString.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the markup file and its code-behind. FrameworkInitialize adds it to every
    ''' instance, so a change to either file is tracked as a dependency of the page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' The path matches the first dependency entry below and is set on every construction, not
        ' only the first.
        Me.AppRelativeVirtualPath = "~/admin/passwordresetportal/reporting/trendreport.aspx"
        ' The body runs only while __initialized is False. The flag is set last, after both shared
        ' fields hold their values.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' A VB array bound of 1 gives two slots, indexes 0 and 1: one for the markup file and
            ' one for its code-behind.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/passwordresetportal/reporting/trendreport.aspx"
            dependencies(1) = "~/admin/passwordresetportal/reporting/trendreport.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30000000 is about 347 days (30000000 / 86400 ≈ 347.2).
        ' In effect, long report requests are not cut off by the script timeout.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off the automatic binding of handlers by method name, such as
    ''' Page_Load. Any page event handler in the code-behind must be hooked up explicitly, for
    ''' example with Handles.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageStart() As LiteralControl
        ' Literal text is written to the response exactly as given. This one opens the document
        ' and the html element before the head control renders.
        Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlThemeLink() As HtmlLink
        Dim link As New HtmlLink()
        ' HtmlLink resolves the leading ~ against the application root when it renders. The script
        ' paths in the literal below get no such resolution.
        link.Href = "~/App_Themes/stylesheet-8000.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDataVizLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "~/App_Themes/DataViz/2016.3.914/kendo.dataviz.min.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScripts() As LiteralControl
        ' These script tags sit in a literal, so their src paths are sent unchanged and are rooted
        ' at the site root. The tags load in this order, and the functions written by the code
        ' blocks use the jQuery and Kendo objects these files define.
        Dim literal As New LiteralControl(vbCrLf &
            "    <script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf &
            "    <script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf &
            "  <script type=""text/javascript"" src=""/App_JScript/DataViz/2016.3.914/kendo.dataviz.min.js""></script>" & vbCrLf & vbCrLf &
            "    <script src=""/App_JScript/DataViz/2016.3.914/jquery.min.js""></script>" & vbCrLf &
            "    <script src=""/App_JScript/DataViz/2016.3.914/jszip.min.js""></script>" & vbCrLf &
            "    <script src=""/App_JScript/DataViz/2016.3.914/kendo.all.min.js""></script>" & vbCrLf & vbCrLf &
            "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTitle() As HtmlTitle
        ' An empty HtmlTitle still renders a title element; the code-behind can set its text
        ' before render.
        Dim title As New HtmlTitle()
        Return title
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As Literal
        Dim headLiteral As New Literal()
        ' Storing the new control in the inherited field lets the code-behind reach it by name.
        ' The same pattern recurs in every builder that assigns a field.
        litHead = headLiteral
        headLiteral.ID = "litHead"
        Return headLiteral
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
        Dim codeBlock As New RadCodeBlock()
        RadCodeBlock1 = codeBlock
        codeBlock.ID = "RadCodeBlock1"
        ' SetRenderMethodDelegate replaces the block's normal child rendering with
        ' __RenderRadCodeBlock1. The block's output is whatever that method writes at render time.
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock1))
        Return codeBlock
    End Function

    ''' <summary>
    ''' Writes the head script by interleaving three slices of the string resource with live values.
    ''' The offsets are contiguous: 0 to 1250, then 1250 to 1605 (1250 + 355), then 1605 to 3904
    ''' (1605 + 2299), and the second code block continues from 3904. Editing any static text
    ''' therefore shifts every later offset.
    ''' </summary>
    Private Sub __RenderRadCodeBlock1(writer As HtmlTextWriter, parameterContainer As Control)
        Me.WriteUTF8ResourceString(writer, 0, 1250, True)
        ' Reads UserID from session state and replaces each backslash with ¿ before writing it
        ' inside the quoted literal opened by the preceding slice. Replace is called late-bound on
        ' the session value, so the session must hold a value here.
        writer.Write(Session("UserID").Replace("\", "¿"))
        writer.Write("';" & vbCrLf & "            var WebCharts = '")
        ' WebCharts comes from session state and is written inside the single-quoted literal just
        ' opened, without encoding.
        writer.Write(Session("WebCharts"))
        Me.WriteUTF8ResourceString(writer, 1250, 355, True)
        ' Duration is built later in the form than this head block. The whole tree exists before
        ' rendering starts, though, so its ClientID is already final when this runs.
        writer.Write(Duration.ClientID)
        writer.Write(""");" & vbCrLf &
            "            var durationValue = duration.get_value();" & vbCrLf & vbCrLf &
            "            //We need to define the URL for each of the different calls to the API" & vbCrLf &
            "            var ReportType = '")
        ' JavaScriptStringEncode escapes quotes, backslashes and control characters, so the query
        ' value stays inside the single-quoted literal. A missing ReportType parameter gives
        ' Nothing, which encodes to an empty string.
        writer.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request.QueryString("ReportType")))
        Me.WriteUTF8ResourceString(writer, 1605, 2299, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead() As HtmlHead
        ' Children render in the order they are added: the two stylesheets, the script tags, the
        ' title, litHead, then the script block. The script block therefore runs after the
        ' libraries it uses have loaded.
        Dim head As New HtmlHead("head")
        Dim themeLink As HtmlLink = __BuildControlThemeLink()
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(themeLink)
        Dim dataVizLink As HtmlLink = __BuildControlDataVizLink()
        parser.AddParsedSubObject(dataVizLink)
        Dim scripts As LiteralControl = __BuildControlScripts()
        parser.AddParsedSubObject(scripts)
        Dim title As HtmlTitle = __BuildControlTitle()
        parser.AddParsedSubObject(title)
        Dim headLiteral As Literal = __BuildControllitHead()
        parser.AddParsedSubObject(headLiteral)
        Dim codeBlock As RadCodeBlock = __BuildControlRadCodeBlock1()
        parser.AddParsedSubObject(codeBlock)
        Return head
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBodyStart() As LiteralControl
        ' Opens the body; the form and the closing literal in __BuildControlTree complete it.
        Dim literal As New LiteralControl(vbCrLf & "    <body>" & vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As RadScriptManager
        Dim scriptManager As New RadScriptManager()
        RadScriptManager1 = scriptManager
        scriptManager.ID = "RadScriptManager1"
        ' AsyncPostBackTimeout is in seconds, so 3600 allows one hour for a partial-page request.
        scriptManager.AsyncPostBackTimeout = 3600
        Return scriptManager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAfterScriptManager() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRefreshButtonUpdatedControl() As AjaxUpdatedControl
        Dim updated As New AjaxUpdatedControl()
        ' ControlID is matched against control IDs at run time. Because AjaxControlID is also
        ' RefreshButton, a request started by that control updates only that control.
        updated.ControlID = "RefreshButton"
        ' Inline mode wraps the updated control in a span rather than a div, so it keeps its place
        ' in the surrounding text flow.
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlRefreshButtonUpdatedControls(updatedControls As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControlRefreshButtonUpdatedControl()
        updatedControls.Add(updated)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRefreshButtonSetting() As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "RefreshButton"
        ' Fills the setting's own UpdatedControls collection in place rather than returning a new
        ' one; __BuildControlAjaxSettings does the same with the manager's settings.
        __BuildControlRefreshButtonUpdatedControls(setting.UpdatedControls)
        Return setting
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlAjaxSettings(settings As AjaxSettingsCollection)
        Dim setting As AjaxSetting = __BuildControlRefreshButtonSetting()
        settings.Add(setting)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
        Dim manager As New RadAjaxManager()
        RadAjaxManager1 = manager
        ' The skin is applied before any property is set, so the explicit values that follow
        ' override skin values. Every skinnable builder here keeps this order.
        manager.ApplyStyleSheetSkin(Me)
        manager.ID = "RadAjaxManager1"
        ' The timeout reaches the manager as a string attribute through IAttributeAccessor, not
        ' through a typed property.
        CType(manager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        __BuildControlAjaxSettings(manager.AjaxSettings)
        Return manager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOuterStart() As LiteralControl
        ' Opens the outer container div; __BuildControlOuterEnd closes it after MainPanel.
        Dim literal As New LiteralControl(vbCrLf &
            "            <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf &
            "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlContainerStart() As LiteralControl
        ' Opens two divs and the title div. The text that follows Image1 closes the title div, so
        ' the image, literal and label builders must stay in this order.
        Dim literal As New LiteralControl(vbCrLf &
            "                    <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
            "                        <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
            "                        <div class=""title"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImage1() As Image
        Dim imageControl As New Image()
        Image1 = imageControl
        imageControl.ApplyStyleSheetSkin(Me)
        imageControl.ID = "Image1"
        imageControl.ImageUrl = "~/images/black-reporting-16.png"
        imageControl.ImageAlign = ImageAlign.Baseline
        Return imageControl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTitleText() As LiteralControl
        ' Closes the title div opened in __BuildControlContainerStart, then leaves a strong label
        ' that ReportName's text follows.
        Dim literal As New LiteralControl("&nbsp;Password Reset Portal Reporting</div> " & vbCrLf &
            "                        <div class=""line"" style=""width: 265px;""></div>   " & vbCrLf &
            "                            <strong>Report Name: </strong>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlReportName() As Label
        Dim newLabel As New Label()
        ' Gets no text here, so its text has to be set by the code-behind. The createChart script
        ' reads it through its ClientID.
        ReportName = newLabel
        newLabel.ApplyStyleSheetSkin(Me)
        newLabel.ID = "ReportName"
        Return newLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("<br />" & vbCrLf &
            "                            <strong>Report Description: </strong>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlReportDescription() As Label
        Dim newLabel As New Label()
        ' Like ReportName, it has no text here and is filled in before rendering.
        ReportDescription = newLabel
        newLabel.ApplyStyleSheetSkin(Me)
        newLabel.ID = "ReportDescription"
        Return newLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStyleStart() As LiteralControl
        ' Opens the Graph Style fieldset and nested tables that later literals close. The HTML is
        ' balanced only across the whole sequence of literals in MainPanel.
        Dim literal As New LiteralControl(vbCrLf &
            "                            <br /><br />" & vbCrLf &
            "                        <div>" & vbCrLf & vbCrLf &
            "                            <table>" & vbCrLf &
            "                                <tr>" & vbCrLf &
            "                                    <td style=""vertical-align: top;"">" & vbCrLf &
            "                                        <fieldset style=""height: 90px; width: 520px;"">" & vbCrLf &
            "                                            <legend>Graph Style</legend>" & vbCrLf &
            "                                             <div style=""padding-top: 5px; padding-left: 5px;"">" & vbCrLf &
            "                                                  <table cellspacing=""0"" cellpadding=""0"">" & vbCrLf &
            "                                                    <tr>" & vbCrLf &
            "                                                        <td style=""vertical-align: top;"">" & vbCrLf &
            "                                                            <strong>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim newLabel As New Label()
        Label1 = newLabel
        newLabel.ApplyStyleSheetSkin(Me)
        newLabel.ID = "Label1"
        newLabel.Text = "Graph Type:"
        ' Style is set as a raw attribute, so it renders verbatim and is not merged with skin
        ' style properties.
        CType(newLabel, IAttributeAccessor).SetAttribute("style", "float: left; margin-top: 3px;")
        Return newLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTypeText() As LiteralControl
        Dim literal As New LiteralControl("</strong>" & vbCrLf &
            "                                                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAreaItem() As ListItem
        Dim item As New ListItem()
        ' The chart script reads the Value strings, not the Text, from the checked radio. "column"
        ' is shown to users as Bar.
        item.Value = "area"
        item.Text = "Area"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLineItem() As ListItem
        Dim item As New ListItem()
        item.Value = "line"
        ' Line is preselected, so the first render draws a line chart.
        item.Selected = True
        item.Text = "Line"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlColumnItem() As ListItem
        Dim item As New ListItem()
        item.Value = "column"
        item.Text = "Bar"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlGraphTypeItems(items As ListItemCollection)
        Dim areaItem As ListItem = __BuildControlAreaItem()
        items.Add(areaItem)
        Dim lineItem As ListItem = __BuildControlLineItem()
        items.Add(lineItem)
        Dim columnItem As ListItem = __BuildControlColumnItem()
        items.Add(columnItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStatisticsGraphType() As RadioButtonList
        Dim list As New RadioButtonList()
        StatisticsGraphType = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "StatisticsGraphType"
        list.RepeatDirection = RepeatDirection.Horizontal
        ' The onclick attribute is raw script text on the list's outer element. A click on any
        ' radio in the list bubbles up to it and calls redrawChart.
        CType(list, IAttributeAccessor).SetAttribute("onclick", "redrawChart();")
        CType(list, IAttributeAccessor).SetAttribute("style", "float: left;")
        __BuildControlGraphTypeItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlThemeStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf &
            "                                                            </td>" & vbCrLf &
            "                                                            <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
            "                                                            <td style=""vertical-align: top;"">" & vbCrLf &
            "                                                                <strong>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel3() As Label
        Dim newLabel As New Label()
        Label3 = newLabel
        newLabel.ApplyStyleSheetSkin(Me)
        newLabel.ID = "Label3"
        newLabel.Text = "Color Theme :"
        ' Same raw style attribute as Label1, keeping the two labels aligned in their table cells.
        CType(newLabel, IAttributeAccessor).SetAttribute("style", "float: left; margin-top: 3px;")
        Return newLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlThemeText() As LiteralControl
        Dim literal As New LiteralControl("</strong>  " & vbCrLf &
            "                                                                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDefaultThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Default"
        item.Value = "default"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBlueOpalThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Blue Opal"
        item.Value = "blueopal"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBootstrapThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Bootstrap"
        item.Value = "bootstrap"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSilverThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Silver"
        item.Value = "silver"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUniformThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Uniform"
        item.Value = "uniform"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMetroThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Metro"
        item.Value = "metro"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBlackThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Black"
        item.Value = "black"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMetroBlackThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Metro Black"
        item.Value = "metroblack"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHighContrastThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "High Contrast"
        item.Value = "highcontrast"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMoonlightThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Moonlight"
        item.Value = "moonlight"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFlatThemeItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Flat"
        item.Value = "flat"
        ' "Flat" is the preselected theme. Items appear in the order they are added in
        ' __BuildControlThemeItems.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlThemeItems(items As RadComboBoxItemCollection)
        Dim defaultItem As RadComboBoxItem = __BuildControlDefaultThemeItem()
        items.Add(defaultItem)
        Dim blueOpalItem As RadComboBoxItem = __BuildControlBlueOpalThemeItem()
        items.Add(blueOpalItem)
        Dim bootstrapItem As RadComboBoxItem = __BuildControlBootstrapThemeItem()
        items.Add(bootstrapItem)
        Dim silverItem As RadComboBoxItem = __BuildControlSilverThemeItem()
        items.Add(silverItem)
        Dim uniformItem As RadComboBoxItem = __BuildControlUniformThemeItem()
        items.Add(uniformItem)
        Dim metroItem As RadComboBoxItem = __BuildControlMetroThemeItem()
        items.Add(metroItem)
        Dim blackItem As RadComboBoxItem = __BuildControlBlackThemeItem()
        items.Add(blackItem)
        Dim metroBlackItem As RadComboBoxItem = __BuildControlMetroBlackThemeItem()
        items.Add(metroBlackItem)
        Dim highContrastItem As RadComboBoxItem = __BuildControlHighContrastThemeItem()
        items.Add(highContrastItem)
        Dim moonlightItem As RadComboBoxItem = __BuildControlMoonlightThemeItem()
        items.Add(moonlightItem)
        Dim flatItem As RadComboBoxItem = __BuildControlFlatThemeItem()
        ' Eleven items in this order, from Default to Flat. Flat, added last at index 10, is the
        ' preselected one.
        items.Add(flatItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStatisticsGraphTheme() As RadComboBox
        Dim combo As New RadComboBox()
        StatisticsGraphTheme = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "StatisticsGraphTheme"
        ' Skin "Metro" styles the combo box itself and is separate from the chart theme values
        ' held in its items.
        combo.Skin = "Metro"
        combo.AutoPostBack = False
        combo.CausesValidation = False
        ' With Contains filtering and no custom text, typing narrows the list, for example "Metro"
        ' leaves Metro and Metro Black, but only a listed value can be chosen.
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        combo.Width = New Unit(150.0R, UnitType.Pixel)
        ' Unlike the radio lists' onclick text, this property takes a function name. The combo
        ' calls redrawChart with its own event arguments after the selection changes.
        combo.OnClientSelectedIndexChanged = "redrawChart"
        CType(combo, IAttributeAccessor).SetAttribute("style", "float: left; margin-left: 5px;")
        __BuildControlThemeItems(combo.Items)
        Return combo
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStackedStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf &
            "                                                            </td>" & vbCrLf &
            "                                                        </tr>" & vbCrLf &
            "                                                </table>" & vbCrLf &
            "                                                 <br />" & vbCrLf &
            "                                                 <strong>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Label
        Dim newLabel As New Label()
        Label2 = newLabel
        newLabel.ApplyStyleSheetSkin(Me)
        newLabel.ID = "Label2"
        newLabel.Text = "Stack the data points on top of each other:"
        CType(newLabel, IAttributeAccessor).SetAttribute("style", "float: left; margin-top: 3px;")
        Return newLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStackedText() As LiteralControl
        Dim literal As New LiteralControl("</strong>" & vbCrLf &
            "                                                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlYesItem() As ListItem
        Dim item As New ListItem()
        ' The values are the strings "True" and "False"; the checked one reaches the chart script
        ' as a string.
        item.Value = "True"
        item.Text = "Yes"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNoItem() As ListItem
        Dim item As New ListItem()
        item.Value = "False"
        ' No is preselected, so data points start unstacked.
        item.Selected = True
        item.Text = "No"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlStackedItems(items As ListItemCollection)
        Dim yesItem As ListItem = __BuildControlYesItem()
        items.Add(yesItem)
        Dim noItem As ListItem = __BuildControlNoItem()
        items.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStatisticsGraphStacked() As RadioButtonList
        Dim list As New RadioButtonList()
        StatisticsGraphStacked = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "StatisticsGraphStacked"
        list.RepeatDirection = RepeatDirection.Horizontal
        CType(list, IAttributeAccessor).SetAttribute("onclick", "redrawChart();")
        CType(list, IAttributeAccessor).SetAttribute("style", "float: left;")
        __BuildControlStackedItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFiltersStart() As LiteralControl
        ' Closes the Graph Style fieldset and opens Graph Filters, leaving the cell where the
        ' Duration combo renders.
        Dim literal As New LiteralControl(vbCrLf &
            "                                              </div>" & vbCrLf &
            "                                         </fieldset>" & vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                    <td style=""width: 10px; vertical-align: top;"">&nbsp;</td>" & vbCrLf &
            "                                    <td style=""vertical-align: top;"">" & vbCrLf &
            "                                        <fieldset style=""height: 90px; width: 180px;"">" & vbCrLf &
            "                                            <legend>Graph Filters</legend>" & vbCrLf &
            "                                            <div style=""padding-top: 15px; padding-left: 5px;"">" & vbCrLf &
            "                                                <table>" & vbCrLf &
            "                                                    <tr>" & vbCrLf &
            "                                                        <td style=""vertical-align: top;"">" & vbCrLf &
            "                                                            <strong>Duration:</strong><br />" & vbCrLf &
            "                                                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlThisMonthItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "This Month"
        ' "0" stands apart as the current month. "1" is the past 30 days, and the other values are
        ' month counts matching their labels, for example Past 1.5 Years is 18 and Past 3 Years is
        ' 36.
        item.Value = "0"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast30DaysItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 30 Days"
        item.Value = "1"
        ' Past 30 Days is preselected, so durationValue in the head script starts as "1".
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast6MonthsItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 6 Months"
        item.Value = "6"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPastYearItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past Year"
        item.Value = "12"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast18MonthsItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 1.5 Years"
        item.Value = "18"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast2YearsItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 2 Years"
        item.Value = "24"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast30MonthsItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 2.5 Years"
        item.Value = "30"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPast3YearsItem() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Past 3 Years"
        item.Value = "36"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlDurationItems(items As RadComboBoxItemCollection)
        Dim thisMonthItem As RadComboBoxItem = __BuildControlThisMonthItem()
        items.Add(thisMonthItem)
        Dim past30DaysItem As RadComboBoxItem = __BuildControlPast30DaysItem()
        items.Add(past30DaysItem)
        Dim past6MonthsItem As RadComboBoxItem = __BuildControlPast6MonthsItem()
        items.Add(past6MonthsItem)
        Dim pastYearItem As RadComboBoxItem = __BuildControlPastYearItem()
        items.Add(pastYearItem)
        Dim past18MonthsItem As RadComboBoxItem = __BuildControlPast18MonthsItem()
        items.Add(past18MonthsItem)
        Dim past2YearsItem As RadComboBoxItem = __BuildControlPast2YearsItem()
        items.Add(past2YearsItem)
        Dim past30MonthsItem As RadComboBoxItem = __BuildControlPast30MonthsItem()
        items.Add(past30MonthsItem)
        Dim past3YearsItem As RadComboBoxItem = __BuildControlPast3YearsItem()
        items.Add(past3YearsItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDuration() As RadComboBox
        Dim combo As New RadComboBox()
        Duration = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "Duration"
        combo.Skin = "Metro"
        combo.Width = New Unit(120.0R, UnitType.Pixel)
        combo.AutoPostBack = False
        ' Caps the open dropdown at 300 px.
        combo.MaxHeight = New Unit(300.0R, UnitType.Pixel)
        combo.CausesValidation = False
        combo.Filter = RadComboBoxFilter.Contains
        combo.AllowCustomText = False
        combo.MarkFirstMatch = False
        combo.OnClientSelectedIndexChanged = "redrawChart"
        __BuildControlDurationItems(combo.Items)
        Return combo
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChartArea() As LiteralControl
        ' Closes the filter and option tables, then emits a plain div with id chart. It is not a
        ' server control, so its id renders unchanged for client script to target.
        Dim literal As New LiteralControl(vbCrLf &
            "                                                        </td>" & vbCrLf &
            "                                                        <td style=""width: 10px; vertical-align: top;"">&nbsp;</td>" & vbCrLf &
            "                                                        <td style=""vertical-align: top;"">" & vbCrLf &
            "                                                            <br />" & vbCrLf &
            "                                                            " & vbCrLf &
            "                                                        </td>" & vbCrLf &
            "                                                    </tr>" & vbCrLf &
            "                                                </table>" & vbCrLf &
            "                                                <br />" & vbCrLf &
            "                                            </div>" & vbCrLf &
            "                                      </fieldset>                                         " & vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                </tr>" & vbCrLf &
            "                            </table>                           " & vbCrLf &
            "                        </div>" & vbCrLf &
            "                        <div class=""chart-wrapper"">" & vbCrLf &
            "                            <div id=""chart"" style=""height: 400px;""></div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                        <br />" & vbCrLf &
            "                        <div class=""line"" style=""width: 100%; margin-top: -15px !important;""></div>" & vbCrLf &
            "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlReturnCaption() As LiteralControl
        Dim literal As New LiteralControl("Return to Reports")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlReturnButton() As LinkButton
        Dim button As New LinkButton()
        ' ReturnButton has no client handler, so clicking it posts back; sitting inside MainPanel,
        ' that postback goes through the panel's AJAX handling. CausesValidation False skips
        ' validators.
        ReturnButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ReturnButton"
        button.CssClass = "stLink2"
        button.CausesValidation = False
        Dim caption As LiteralControl = __BuildControlReturnCaption()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSpacer() As LiteralControl
        ' Spaces the two links apart.
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlExportCaption() As LiteralControl
        Dim literal As New LiteralControl("Export to PDF")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlExportButton() As LinkButton
        Dim button As New LinkButton()
        ExportButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ExportButton"
        button.CssClass = "stLink2"
        button.CausesValidation = False
        ' The return false after ExportGraphToPDF cancels the link's postback. The export runs in
        ' the browser, and this link never raises the server Click event.
        button.OnClientClick = "ExportGraphToPDF(); return false;"
        Dim caption As LiteralControl = __BuildControlExportCaption()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlContainerEnd() As LiteralControl
        ' Closes the inner and padding containers opened in __BuildControlContainerStart.
        Dim literal As New LiteralControl(vbCrLf &
            "                        " & vbCrLf &
            "                    </div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As RadAjaxPanel
        Dim panel As New RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        ' Percentage sizes are relative to the outer container div.
        panel.Width = New Unit(100.0R, UnitType.Percentage)
        panel.Height = New Unit(100.0R, UnitType.Percentage)
        panel.CssClass = "mainPanel"
        ' Literal fragments open and close tags across neighbouring controls. Reordering,
        ' inserting or removing a builder call in this sequence can leave the HTML unbalanced.
        Dim containerStart As LiteralControl = __BuildControlContainerStart()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(containerStart)
        Dim titleImage As Image = __BuildControlImage1()
        parser.AddParsedSubObject(titleImage)
        Dim titleText As LiteralControl = __BuildControlTitleText()
        parser.AddParsedSubObject(titleText)
        Dim nameLabel As Label = __BuildControlReportName()
        parser.AddParsedSubObject(nameLabel)
        Dim descriptionText As LiteralControl = __BuildControlDescriptionText()
        parser.AddParsedSubObject(descriptionText)
        Dim descriptionLabel As Label = __BuildControlReportDescription()
        parser.AddParsedSubObject(descriptionLabel)
        Dim styleStart As LiteralControl = __BuildControlStyleStart()
        parser.AddParsedSubObject(styleStart)
        Dim typeLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(typeLabel)
        Dim typeText As LiteralControl = __BuildControlTypeText()
        parser.AddParsedSubObject(typeText)
        Dim typeList As RadioButtonList = __BuildControlStatisticsGraphType()
        parser.AddParsedSubObject(typeList)
        Dim themeStart As LiteralControl = __BuildControlThemeStart()
        parser.AddParsedSubObject(themeStart)
        Dim themeLabel As Label = __BuildControlLabel3()
        parser.AddParsedSubObject(themeLabel)
        Dim themeText As LiteralControl = __BuildControlThemeText()
        parser.AddParsedSubObject(themeText)
        Dim themeCombo As RadComboBox = __BuildControlStatisticsGraphTheme()
        parser.AddParsedSubObject(themeCombo)
        Dim stackedStart As LiteralControl = __BuildControlStackedStart()
        parser.AddParsedSubObject(stackedStart)
        Dim stackedLabel As Label = __BuildControlLabel2()
        parser.AddParsedSubObject(stackedLabel)
        Dim stackedText As LiteralControl = __BuildControlStackedText()
        parser.AddParsedSubObject(stackedText)
        Dim stackedList As RadioButtonList = __BuildControlStatisticsGraphStacked()
        parser.AddParsedSubObject(stackedList)
        Dim filtersStart As LiteralControl = __BuildControlFiltersStart()
        parser.AddParsedSubObject(filtersStart)
        Dim durationCombo As RadComboBox = __BuildControlDuration()
        parser.AddParsedSubObject(durationCombo)
        Dim chartArea As LiteralControl = __BuildControlChartArea()
        parser.AddParsedSubObject(chartArea)
        Dim returnLink As LinkButton = __BuildControlReturnButton()
        parser.AddParsedSubObject(returnLink)
        Dim spacer As LiteralControl = __BuildControlSpacer()
        parser.AddParsedSubObject(spacer)
        Dim exportLink As LinkButton = __BuildControlExportButton()
        parser.AddParsedSubObject(exportLink)
        Dim containerEnd As LiteralControl = __BuildControlContainerEnd()
        parser.AddParsedSubObject(containerEnd)
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOuterEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock4() As RadCodeBlock
        Dim codeBlock As New RadCodeBlock()
        RadCodeBlock4 = codeBlock
        codeBlock.ID = "RadCodeBlock4"
        ' Same delegate pattern as RadCodeBlock1; its output comes from __RenderRadCodeBlock4.
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock4))
        Return codeBlock
    End Function

    ''' <summary>
    ''' Emits createChart, which reads the chart options from the rendered controls by their
    ''' ClientIDs. Those IDs are final only once the tree is complete, so they are written at render
    ''' time.
    ''' </summary>
    Private Sub __RenderRadCodeBlock4(writer As HtmlTextWriter, parameterContainer As Control)
        writer.Write(vbCrLf & "<script>" & vbCrLf & vbCrLf &
            "    function createChart() {" & vbCrLf & vbCrLf &
            "        //Retrieve the values from the hidden textboxes" & vbCrLf &
            "        var graphType = $('#")
        writer.Write(StatisticsGraphType.ClientID)
        ' RadioButtonList renders its inputs inside an element with the list's ClientID. The
        ' selector "#id input:checked" finds the selected radio, and val() returns its Value, for
        ' example "line" or "False".
        writer.Write(" input:checked').val();" & vbCrLf & "        var graphStacked = $('#")
        writer.Write(StatisticsGraphStacked.ClientID)
        writer.Write(" input:checked').val();" & vbCrLf & "        var TheReportName = $('#")
        writer.Write(ReportName.ClientID)
        ' This slice starts at 3904 and runs 342 bytes to 4246, where the last slice of 2945 bytes
        ' begins and ends at 7191 (4246 + 2945).
        Me.WriteUTF8ResourceString(writer, 3904, 342, True)
        writer.Write(Duration.ClientID)
        Me.WriteUTF8ResourceString(writer, 4246, 2945, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFields() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & vbCrLf & "             <!-- Hidden fields -->" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgraphStyle() As TextBox
        Dim hiddenBox As New TextBox()
        graphStyle = hiddenBox
        hiddenBox.ApplyStyleSheetSkin(Me)
        hiddenBox.ID = "graphStyle"
        ' display:none hides the box, but it still posts its value with the form, so client script
        ' can pass state through it.
        CType(hiddenBox, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return hiddenBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        ' The script manager is added before the AJAX manager and the panel, so it comes ahead of
        ' the controls that use it.
        form1 = form
        form.ID = "form1"
        Dim formStart As LiteralControl = __BuildControlFormStart()
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(formStart)
        Dim scriptManager As RadScriptManager = __BuildControlRadScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        Dim afterScriptManager As LiteralControl = __BuildControlAfterScriptManager()
        parser.AddParsedSubObject(afterScriptManager)
        Dim ajaxManager As RadAjaxManager = __BuildControlRadAjaxManager1()
        parser.AddParsedSubObject(ajaxManager)
        Dim outerStart As LiteralControl = __BuildControlOuterStart()
        parser.AddParsedSubObject(outerStart)
        Dim panel As RadAjaxPanel = __BuildControlMainPanel()
        parser.AddParsedSubObject(panel)
        Dim outerEnd As LiteralControl = __BuildControlOuterEnd()
        parser.AddParsedSubObject(outerEnd)
        ' The script block follows MainPanel in the form, so the createChart script appears after
        ' the controls it references.
        Dim codeBlock As RadCodeBlock = __BuildControlRadCodeBlock4()
        parser.AddParsedSubObject(codeBlock)
        Dim hiddenFields As LiteralControl = __BuildControlHiddenFields()
        parser.AddParsedSubObject(hiddenFields)
        Dim hiddenBox As TextBox = __BuildControlgraphStyle()
        parser.AddParsedSubObject(hiddenBox)
        Dim formEnd As LiteralControl = __BuildControlFormEnd()
        parser.AddParsedSubObject(formEnd)
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    </body>" & vbCrLf & "</html>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(page As admin_passwordresetportal_reporting_trendreport_aspx)
        ' Encrypts view state on every request, whatever individual controls ask for. It is set
        ' before any control is created.
        page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        ' Runs before the first control is built, so culture settings made there apply to
        ' everything built afterwards.
        InitializeCulture()
        Dim pageStart As LiteralControl = __BuildControlPageStart()
        Dim head As HtmlHead
        Dim bodyStart As LiteralControl
        Dim form As HtmlForm
        Dim pageEnd As LiteralControl
        Dim parser As IParserAccessor = page
        ' Top-level order: document start, head, body start, form, then the closing literal for
        ' body and html.
        parser.AddParsedSubObject(pageStart)
        head = __BuildControlHead()
        parser.AddParsedSubObject(head)
        bodyStart = __BuildControlBodyStart()
        parser.AddParsedSubObject(bodyStart)
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        pageEnd = __BuildControlPageEnd()
        parser.AddParsedSubObject(pageEnd)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Pointing the page at the shared resource must happen before rendering, because both code
        ' blocks read it by offset through WriteUTF8ResourceString.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds the markup and code-behind dependencies to this instance, after the control tree is
        ' built.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Marks the form, query string and cookie collections for validation, which takes place
        ' when they are read. The ReportType query read during rendering is checked at that point.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -858840165
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        ' Hands the request to the base page, which runs the lifecycle that triggers
        ' FrameworkInitialize and the render methods.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
