Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    ''' <summary>
    ''' Builds the edit page for one password generator policy as a tree of server controls. The
    ''' tree has a head with styles and scripts, then a form holding an ajax panel with a four-tab
    ''' editor, and a row of validators outside that panel. Each named control is stored in a member
    ''' of the base class admin_passwordgenerator_edit, which is how the base class reads and fills
    ''' it. FrameworkInitialize starts the build. Each __BuildControl function creates one control,
    ''' and each parent adds its children in the order they render.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_passwordgenerator_edit_aspx
        Inherits Global.admin_passwordgenerator_edit

        ''' <summary>
        ''' Shared by every instance in the application domain. It is False until the first
        ''' constructor has built the dependency list, and nothing here sets it back to False.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency object from GetWrappedFileDependencies. FrameworkInitialize
        ''' reads it on every request. The constructor runs before that and fills it, so it is set
        ''' by the time it is read.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Sets the page's application-relative path before anything else. Relative URLs the
            ' page resolves later are then worked out from the /admin/passwordgenerator/ folder.
            Me.AppRelativeVirtualPath = "~/admin/passwordgenerator/edit.aspx"
            ' The shared fields make the dependency list get built once per application domain and
            ' reused by every later instance. A change to either listed file then invalidates the
            ' page.
            If Not __initialized Then
                ' VB array bounds are inclusive, so dependencies(1) declares two slots, index 0
                ' and index 1, one for each file listed below. Adding a third file means raising
                ' the bound to 2.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/passwordgenerator/edit.aspx"
                dependencies(1) = "~/admin/passwordgenerator/edit.aspx.vb"
                ' Converts the plain path list into the wrapped form that
                ' AddWrappedFileDependencies takes later in FrameworkInitialize. The result is
                ' kept in the shared field so the conversion is not repeated for later instances.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is raised only after the shared field is assigned. Every later
                ' constructor then skips straight past the block.
                __initialized = True
            End If
            ' ScriptTimeout is counted in seconds, so 30,000,000 is roughly 347 days. It is set on
            ' every construction, unlike the dependency list.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means methods named Page_Load and similar are not attached by name. Page
        ''' events reach code-behind only through Handles or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' The first child of the page is this doctype and the opening html tag. It renders
            ' before the head because __BuildControlTree adds it first.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf &
                vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            ' HtmlLink renders a link element. Its Href is resolved when it renders, so the
            ' stylesheet path follows the application's mount point.
            Dim ctrl As New HtmlLink()
            ' "~" is resolved against the application root because the link sits inside the
            ' server-side head.
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            ' rel and type go through IAttributeAccessor as raw attributes and are written out
            ' exactly as given.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            ' These paths are root-absolute, unlike the "~" stylesheet link above. They point at
            ' /App_JScript wherever the application itself is mounted.
            Dim ctrl As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-3.3.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf &
                "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlTitle
            ' An empty title element. Because the head is a server control, code in the base class
            ' can fill it through Page.Title.
            Dim ctrl As New HtmlTitle()
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            ' A Literal writes its Text with no wrapping element. The base class can therefore
            ' place extra head markup here, after the title and before the script block, through
            ' the litHead member.
            Dim ctrl As New Literal()
            Me.litHead = ctrl
            ctrl.ID = "litHead"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            ' This relative path is resolved against the page URL. From
            ' /admin/passwordgenerator/edit.aspx, "../../App_Themes/stylesheet_ie.css" reaches
            ' /App_Themes/stylesheet_ie.css, so moving the page to another folder depth breaks it.
            ' It is only added where window.clipboardData exists.
            Dim ctrl As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"">" & vbCrLf &
                vbCrLf &
                "    //Include the correct css file needed for the Quick Navigation search box" & vbCrLf &
                "    if (window.clipboardData) {" & vbCrLf &
                "        var myStylesLocation = ""../../App_Themes/stylesheet_ie.css"";" & vbCrLf &
                "        $('head').append('<link rel=""stylesheet"" type=""text/css"" href=""' + myStylesLocation + '"" />');" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                vbCrLf &
                "    function selectAll() {" & vbCrLf &
                "        document.getElementById(""RandomPasswords"").focus();" & vbCrLf &
                "        document.getElementById(""RandomPasswords"").select();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    // Enable or disable the validators" & vbCrLf &
                "    function ToggleAlphaSpecialValidation(checkbox) {" & vbCrLf &
                vbCrLf &
                "        if (checkbox.checked) {" & vbCrLf &
                "            //Enable all the valiators" & vbCrLf &
                "            ValidatorEnable(AS_MinLength_ExpressionsValidator, true);" & vbCrLf &
                "            ValidatorEnable(AS_MaxLength_ExpressionValidator, true);" & vbCrLf &
                "            ValidatorEnable(AS_MinLength_RequiredFieldValidator, true);" & vbCrLf &
                "            ValidatorEnable(AS_MaxLength_RequiredFieldValidator, true);" & vbCrLf &
                "        }" & vbCrLf &
                "        else {" & vbCrLf &
                "            //Disable all the valiators" & vbCrLf &
                "            ValidatorEnable(AS_MinLength_ExpressionsValidator, false);" & vbCrLf &
                "            ValidatorEnable(AS_MaxLength_ExpressionValidator, false);" & vbCrLf &
                "            ValidatorEnable(AS_MinLength_RequiredFieldValidator, false);" & vbCrLf &
                "            ValidatorEnable(AS_MaxLength_RequiredFieldValidator, false);" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        return true;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    // Enable or disable the validators" & vbCrLf &
                "    function ToggleWordPhraseValidation(checkbox) {" & vbCrLf &
                vbCrLf &
                "        if (checkbox.checked) {" & vbCrLf &
                "            //Enable all the valiators" & vbCrLf &
                "            ValidatorEnable(WP_NumberWords_RegularExpressionValidator, true);" & vbCrLf &
                "            ValidatorEnable(WP_MaximumWords_RegularExpressionValidator, true);" & vbCrLf &
                "            ValidatorEnable(WP_NumberWords_RequiredFieldValidator, true);" & vbCrLf &
                "            ValidatorEnable(WP_MaximumWords_RequiredFieldValidator, true);" & vbCrLf &
                "        }" & vbCrLf &
                "        else {" & vbCrLf &
                "            //Disable all the valiators" & vbCrLf &
                "            ValidatorEnable(WP_NumberWords_RegularExpressionValidator, false);" & vbCrLf &
                "            ValidatorEnable(WP_MaximumWords_RegularExpressionValidator, false);" & vbCrLf &
                "            ValidatorEnable(WP_NumberWords_RequiredFieldValidator, false);" & vbCrLf &
                "            ValidatorEnable(WP_MaximumWords_RequiredFieldValidator, false);" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        return true;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function checkPageValid(grop) {" & vbCrLf &
                "        if (Page_ClientValidate(grop)) {" & vbCrLf &
                "            if (document.getElementById('SaveButton').getAttribute('disabled') == null || document.getElementById('SaveButton').getAttribute('disabled') == false) {" & vbCrLf &
                "                return true;" & vbCrLf &
                "            }" & vbCrLf &
                "        }" & vbCrLf &
                "        else" & vbCrLf &
                "            return false;" & vbCrLf &
                vbCrLf &
                "    }" & vbCrLf &
                "</script>" & vbCrLf)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock() As Telerik.Web.UI.RadCodeBlock
            ' The code block's only child is the inline script literal built in
            ' __BuildControl__control6. That makes this control the one place the page's client
            ' functions come from.
            Dim ctrl As New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock = ctrl
            ctrl.ID = "RadCodeBlock"
            ' Children are added through IParserAccessor.AddParsedSubObject, the same route the
            ' page parser uses. Each child joins the parent's Controls collection in the order it
            ' is added, and that order is the render order.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' HtmlHead is built with the tag name "head". Being stored in Head1 and placed in the
            ' page tree makes it the page's Header, which Page.Title and the HtmlLink depend on.
            Dim ctrl As New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControllitHead())
            ' The code block is added last in the head, so its inline script runs after jQuery has
            ' loaded. The script calls $('head') and depends on that order.
            parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            ' Opens the body. The matching close comes from the last literal,
            ' __BuildControl__control94, which the page adds after form1.
            Dim ctrl As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "     ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            ' The script manager is the first real child of form1, ahead of RadAjaxManager1 and
            ' MainPanel. The ajax controls after it therefore find it already in the tree.
            Dim ctrl As New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ' Ajax requests may run up to 3600 seconds, that is one hour, before the client gives
            ' up.
            ctrl.AsyncPostBackTimeout = 3600
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxUpdatedControl
            ' This entry names the control to refresh. The AjaxSetting in
            ' __BuildControl__control11 names the control that triggers the refresh.
            Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            ctrl.ControlID = "MainPanel"
            ' Inline mode wraps the refreshed MainPanel in an inline element rather than a block
            ' one, which affects the surrounding layout.
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            ' Each updated-controls collection holds a single entry here, so each trigger
            ' refreshes exactly MainPanel.
            collection.Add(Me.__BuildControl__control13())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            ' A postback from IncludeAlphaSpecial re-renders only MainPanel. The validators sit
            ' outside that panel, so the client-side enabled state set by the toggle script stays
            ' in place after the refresh.
            setting.AjaxControlID = "IncludeAlphaSpecial"
            Me.__BuildControl__control12(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxUpdatedControl
            Dim ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            ' A second, separate MainPanel entry with the same settings. It belongs to the
            ' IncludeWordPhrases trigger, so changing one checkbox's refresh behaviour does not
            ' touch the other.
            ctrl.ControlID = "MainPanel"
            ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(collection As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            collection.Add(Me.__BuildControl__control16())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            ' A postback from IncludeWordPhrases re-renders MainPanel only. The Word Phrases
            ' validators live outside it, so their client-side enabled state survives the refresh.
            setting.AjaxControlID = "IncludeWordPhrases"
            Me.__BuildControl__control15(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(collection As Telerik.Web.UI.AjaxSettingsCollection)
            ' Exactly two triggers are registered, one for each checkbox that toggles a validator
            ' group. GeneratePattern and the buttons are not listed here.
            collection.Add(Me.__BuildControl__control11())
            collection.Add(Me.__BuildControl__control14())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ctrl As New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = ctrl
            ' As with the other controls, the skin is applied before the ID and settings so that
            ' the values set below take precedence.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            ' The timeout is set as the string "3600" through the generic attribute interface
            ' rather than a typed property. Neither the attribute name nor the value is checked at
            ' compile time.
            CType(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            ' Fills the manager's AjaxSettings collection with the two triggers built above, after
            ' the manager's own ID is set.
            Me.__BuildControl__control10(ctrl.AjaxSettings)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            ' Opens outerPageContainer outside MainPanel. It is closed by
            ' __BuildControl__control81, which form1 adds straight after MainPanel, so the ajax
            ' refresh never replaces this wrapper.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "   <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            ' Opens innerPageContainer and paddingContainer inside MainPanel. Both are closed by
            ' the two closing div tags in __BuildControl__control80, so all four literals must
            ' stay balanced as a set.
            Dim ctrl As New LiteralControl(vbCrLf &
                "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
                "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "         <div class=""title"">")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Image
            Dim ctrl As New Image()
            Me.Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ' The "~" image URL is resolved against the application root when it renders, the same
            ' way as the stylesheet link in the head.
            ctrl.ImageUrl = "~/images/black-password-generators-16.png"
            ctrl.ImageAlign = ImageAlign.Baseline
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            ' Closes the title div opened in __BuildControl__control18. The text then ends inside
            ' an open strong tag and a quote mark, which GeneratorLabel fills and
            ' __BuildControl__control20 closes.
            Dim ctrl As New LiteralControl("&nbsp;Edit Password Generator Policy</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 300px;""></div> " & vbCrLf &
                "    " & vbCrLf &
                "    Please use the various tabs below to specify options for the Password Generator Policy <strong>'")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratorLabel() As Label
            ' The label renders a span between the quotes inside strong. If the base class sets no
            ' Text, the sentence shows an empty pair of quotes.
            Dim ctrl As New Label()
            Me.GeneratorLabel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratorLabel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            ' Closes the quote and the strong tag begun in __BuildControl__control19, then adds
            ' spacing before the tab strip.
            Dim ctrl As New LiteralControl("'</strong>." & vbCrLf &
                "    " & vbCrLf &
                "    <br /><br /><br />" & vbCrLf &
                "    " & vbCrLf &
                "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.RadTab
            ' The first tab, index 0, pairs with PasswordGeneratorDetailsPage, the first page view
            ' in RadMultiPage1.
            Dim tab As New Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me)
            tab.Text = "Passwords Generator Details"
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Telerik.Web.UI.RadTab
            Dim tab As New Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me)
            tab.Text = "Generate Passwords"
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Telerik.Web.UI.RadTab
            Dim tab As New Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me)
            tab.Text = "Alphanumerics & Special Characters"
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.RadTab
            Dim tab As New Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me)
            tab.Text = "Word Phrases"
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(collection As Telerik.Web.UI.RadTabCollection)
            ' Tab order here is details, generate, alphanumerics and word phrases. It must match
            ' the page views added at the end of __BuildControlRadMultiPage1.
            collection.Add(Me.__BuildControl__control22())
            collection.Add(Me.__BuildControl__control23())
            collection.Add(Me.__BuildControl__control24())
            collection.Add(Me.__BuildControl__control25())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStrip1() As Telerik.Web.UI.RadTabStrip
            Dim ctrl As New Telerik.Web.UI.RadTabStrip()
            Me.RadTabStrip1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadTabStrip1"
            ' Tabs run across the top. The 757-pixel width is shared with ButtonDiv so the two
            ' edges line up.
            ctrl.Orientation = Telerik.Web.UI.TabStripOrientation.HorizontalTop
            ctrl.Width = New Unit(757.0, UnitType.Pixel)
            ' Starts on the first tab. RadMultiPage1 also starts at index 0, so the first tab and
            ' the details page show together on first load.
            ctrl.SelectedIndex = 0
            ' Tabs pick page views by position. The four tabs added in __BuildControl__control21
            ' must stay in the same order as the four RadPageViews added to RadMultiPage1.
            ctrl.MultiPageID = "RadMultiPage1"
            ' Metro is one of the library's built-in skins, chosen by name as a string.
            ctrl.Skin = "Metro"
            ' Switching tabs runs no validation. Users can move between half-filled tabs, and
            ' errors surface only when Save is clicked.
            ctrl.CausesValidation = False
            Me.__BuildControl__control21(ctrl.Tabs)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            ' Emits an HTML comment between the tab strip and the multipage, which adds no visible
            ' content.
            Dim ctrl As New LiteralControl(vbCrLf &
                "    <!-- no spaces between the tabstrip and multipage, in order to remove unnecessary whitespace -->" & vbCrLf &
                "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            ' Every page view is wrapped in HTML comments that mark where each tab begins and ends
            ' in the rendered source.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "     <!-- Beginning of Passwords Generator Details Tab -->" & vbCrLf &
                vbCrLf &
                "         ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            ' The red asterisk is only a visual mark. The requirement itself comes from
            ' RequiredFieldValidator10, which points at GeneratorName.
            Dim ctrl As New LiteralControl(vbCrLf &
                "            <div style=""padding: 15px;"">" & vbCrLf &
                "                Please specify naming details for the Password Generator Policy Below.<br /><br /><br />" & vbCrLf &
                "                        <table cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td class=""style2"">" & vbCrLf &
                "                                   Policy Name <span class=""requiredField"">*</span></td>" & vbCrLf &
                "                                <td class=""style3"">" & vbCrLf &
                "                                    &nbsp;:&nbsp;</td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratorName() As TextBox
            Dim ctrl As New TextBox()
            Me.GeneratorName = ctrl
            ' The theme skin is applied before ID and the other properties are set. Values set
            ' after this line therefore override the skin, and every control here follows that
            ' same order.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratorName"
            ' Both detail text boxes are 520 pixels wide so they line up in the two-row table.
            ctrl.Width = New Unit(520.0, UnitType.Pixel)
            ' The 50-character limit is rendered as the input's maxlength attribute, so the
            ' browser applies it while typing.
            ctrl.MaxLength = 50
            ' Typing here never posts back. The value is sent with whatever postback happens next,
            ' such as a tab checkbox or Save.
            ctrl.AutoPostBack = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td>&nbsp;</td>" & vbCrLf &
                "                                <td>&nbsp;</td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td class=""style2"">" & vbCrLf &
                "                                    Description</td>" & vbCrLf &
                "                                <td class=""style3"">" & vbCrLf &
                "                                    :&nbsp;</td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratorDescription() As TextBox
            Dim ctrl As New TextBox()
            Me.GeneratorDescription = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratorDescription"
            ctrl.Width = New Unit(520.0, UnitType.Pixel)
            ' Same browser-side limit as the name box, allowing up to 255 characters.
            ctrl.MaxLength = 255
            ctrl.AutoPostBack = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            ' Closes the details table and its padding div. The page view itself ends after this
            ' literal.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>                           " & vbCrLf &
                "                        </table>                 " & vbCrLf &
                "            </div>" & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPasswordGeneratorDetailsPage() As Telerik.Web.UI.RadPageView
            ' The details page view holds the table literal, the two text boxes and the closing
            ' literal, in render order.
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            Me.PasswordGeneratorDetailsPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PasswordGeneratorDetailsPage"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control28())
            parser.AddParsedSubObject(Me.__BuildControlGeneratorName())
            parser.AddParsedSubObject(Me.__BuildControl__control29())
            parser.AddParsedSubObject(Me.__BuildControlGeneratorDescription())
            parser.AddParsedSubObject(Me.__BuildControl__control30())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "     <!-- End of Passwords Generator Details Tab -->" & vbCrLf &
                vbCrLf &
                vbCrLf &
                "    <!-- Beginning of Generate Passwords Tab -->" & vbCrLf &
                vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            ' Starts the one-row table that holds the count box and the three links. The table is
            ' closed in __BuildControl__control39.
            Dim ctrl As New LiteralControl(vbCrLf &
                "            <div style=""padding: 15px;"">" & vbCrLf &
                "                <table>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""width: 130px; height: 25px;"">Number of Passwords</td>" & vbCrLf &
                "                        <td>:</td>" & vbCrLf &
                "                        <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNoPasswords() As TextBox
            Dim ctrl As New TextBox()
            Me.NoPasswords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NoPasswords"
            ' The count box has no maxlength and no AutoPostBack. A value such as "25" is read
            ' only when Generate or Generate & Spell posts back, and the two Number of Passwords
            ' validators check it only when Save runs.
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            ' Closes the count cell and opens a padded cell that holds all three links side by
            ' side.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""padding-left: 10px;"">" & vbCrLf &
                "                            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim ctrl As New LiteralControl("Generate")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGenerateButton() As LinkButton
            ' No Click handler is attached in this tree. The click reaches code only through a
            ' Handles clause or AddHandler in the base class, because SupportAutoEvents returns
            ' False.
            Dim ctrl As New LinkButton()
            Me.GenerateButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GenerateButton"
            ctrl.CssClass = "stLink2"
            ' No validators run for this click. Whatever NoPasswords holds reaches the server
            ' handler exactly as typed.
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            ' The link text comes from a literal child rather than the Text property. A LinkButton
            ' renders its child controls inside the anchor.
            parser.AddParsedSubObject(Me.__BuildControl__control34())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim ctrl As New LiteralControl("Generate & Spell")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpellButton() As LinkButton
            ' Sits inside MainPanel with GenerateButton, so its postback also goes through the
            ' panel's ajax request rather than reloading the whole page.
            Dim ctrl As New LinkButton()
            Me.SpellButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SpellButton"
            ctrl.CssClass = "stLink2"
            ' Like Generate, this click runs no validators, so the preview can be built while
            ' other tabs still hold incomplete values.
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control36())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim ctrl As New LiteralControl("Select All")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSelectAllButton() As LinkButton
            ' Select All is the only one of the three links that never reaches the server.
            Dim ctrl As New LinkButton()
            Me.SelectAllButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SelectAllButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            ' Returning false stops the LinkButton from posting back. Selecting the passwords
            ' happens in the browser only, so the generated text is not sent again.
            ctrl.OnClientClick = "selectAll(); return false;"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control38())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            ' Closes the link cell and the table, then adds a line break before the password box.
            Dim ctrl As New LiteralControl("                            " & vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>                   " & vbCrLf &
                "                <br />" & vbCrLf &
                "                ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRandomPasswords() As TextBox
            Dim ctrl As New TextBox()
            Me.RandomPasswords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' selectAll looks this box up with getElementById("RandomPasswords"). The rendered id
            ' must stay exactly this value for Select All to work.
            ctrl.ID = "RandomPasswords"
            ' MultiLine makes the box render as a textarea, which is what lets selectAll call
            ' focus and select on the whole block of passwords.
            ctrl.TextMode = TextBoxMode.MultiLine
            ' MultiLine with wrapping off keeps each generated password on one line. A long one
            ' scrolls sideways instead of breaking across lines.
            ctrl.Wrap = False
            ' The style is a raw attribute, so its 100% width is taken from the padded div around
            ' it. The height stays fixed at 335 pixels however many passwords are generated.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 335px; font-size: 13px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As New LiteralControl("                    " & vbCrLf &
                "            </div>" & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratePasswordsPage() As Telerik.Web.UI.RadPageView
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            Me.GeneratePasswordsPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratePasswordsPage"
            Dim parser As IParserAccessor = ctrl
            ' The generate page's children follow the visual left-to-right order: count box,
            ' Generate, Generate & Spell, Select All, then the password box below.
            parser.AddParsedSubObject(Me.__BuildControl__control32())
            parser.AddParsedSubObject(Me.__BuildControlNoPasswords())
            parser.AddParsedSubObject(Me.__BuildControl__control33())
            parser.AddParsedSubObject(Me.__BuildControlGenerateButton())
            parser.AddParsedSubObject(Me.__BuildControl__control35())
            parser.AddParsedSubObject(Me.__BuildControlSpellButton())
            parser.AddParsedSubObject(Me.__BuildControl__control37())
            parser.AddParsedSubObject(Me.__BuildControlSelectAllButton())
            parser.AddParsedSubObject(Me.__BuildControl__control39())
            parser.AddParsedSubObject(Me.__BuildControlRandomPasswords())
            parser.AddParsedSubObject(Me.__BuildControl__control40())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "    <!-- End of Generate Passwords Tab -->" & vbCrLf &
                vbCrLf &
                "    <!-- Beginning of Alphanumerics & Special Characters Tab -->" & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            ' Opens the padded container for the whole Alphanumerics & Special Characters tab. It
            ' is closed in __BuildControl__control57.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                " & vbCrLf &
                "            <div style=""padding: 15px;"">" & vbCrLf &
                "                " & vbCrLf &
                "                ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeAlphaSpecial() As CheckBox
            Dim ctrl As New CheckBox()
            Me.IncludeAlphaSpecial = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeAlphaSpecial"
            ctrl.Text = "Include Alphanumerics & Special Characters"
            ctrl.AutoPostBack = True
            ' With AutoPostBack on, the CheckBox puts this onclick script ahead of its own
            ' postback call. The validators are therefore switched on or off in the browser before
            ' the postback starts.
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ToggleAlphaSpecialValidation(this);")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            ' Opens the Password Length fieldset. Min Length and Max Length share one line,
            ' separated by __BuildControl__control44.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                <br /><br />" & vbCrLf &
                vbCrLf &
                "                <fieldset class=""fieldset1"" style=""width: 620px;"">" & vbCrLf &
                "                <legend>Password Length</legend>" & vbCrLf &
                "                    <div style=""padding-top: 10px; padding-left: 5px;"">" & vbCrLf &
                "                        Min Length : ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMinLength() As TextBox
            Dim ctrl As New TextBox()
            ' The member named MinLength holds this text box. Validators find it by the ID string
            ' "MinLength", not through the member.
            Me.MinLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MinLength"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As New LiteralControl(" Max Length: ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMaxLength() As TextBox
            Dim ctrl As New TextBox()
            ' The member named MaxLength holds this text box. Inside the other builders,
            ' ctrl.MaxLength means the TextBox property on the control being built, not this
            ' member.
            Me.MaxLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MaxLength"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            ' Closes the length fieldset and opens the Alphanumerics fieldset, whose three case
            ' and number checkboxes sit in one table row.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                        <br /><br />" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                </fieldset>" & vbCrLf &
                "              <br />" & vbCrLf &
                "                <fieldset class=""fieldset2"" style=""width: 620px; padding-top: 10px;"">" & vbCrLf &
                "                <legend>Alphanumerics</legend>" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLowerCaseChars() As CheckBox
            Dim ctrl As New CheckBox()
            ' A plain CheckBox with no AutoPostBack. Ticking it changes nothing until the next
            ' postback. An unticked box posts no value, which the CheckBox reads as Checked =
            ' False.
            Me.LowerCaseChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LowerCaseChars"
            ctrl.Text = "Lower-case"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                            <td style=""width: 10px;""></td>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpperCaseChars() As CheckBox
            Dim ctrl As New CheckBox()
            Me.UpperCaseChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UpperCaseChars"
            ctrl.Text = "Upper-case"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                            <td style=""width: 10px;""></td>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumberChars() As CheckBox
            Dim ctrl As New CheckBox()
            Me.NumberChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NumberChars"
            ctrl.Text = "Numbers"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            ' Ends the three-checkbox row and opens a separate one-cell table for the ratio
            ' option.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                vbCrLf &
                "                     <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeHigherAlphaRatio() As CheckBox
            Dim ctrl As New CheckBox()
            ' Like the other option checkboxes, it has no validator and no postback of its own.
            ' The base class reads its state on a later postback.
            Me.IncludeHigherAlphaRatio = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeHigherAlphaRatio"
            ctrl.Text = "Include higher ratio of alphanumerics vs special characters"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeAmbiguousChars() As CheckBox
            Dim ctrl As New CheckBox()
            Me.IncludeAmbiguousChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeAmbiguousChars"
            ' The label lists the five characters this option covers. Changing the list the code
            ' actually uses would mean changing this text to match.
            ctrl.Text = "Include ambiguous alphanumerics (I, l, o, 0 and 1)"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            ' Puts each of the next options in its own single-cell table, then a caption for the
            ' exclusion box.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                     <br />" & vbCrLf &
                "                    Exclude the following characters and numerics<br />" & vbCrLf &
                "                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_ExcludeChars() As TextBox
            Dim ctrl As New TextBox()
            ' Free-text list of characters to leave out. No validator checks its content, so any 0
            ' to 30 characters can be posted.
            Me.PG_ExcludeChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_ExcludeChars"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ' The excluded-character list is limited to 30 characters by the browser's maxlength.
            ctrl.MaxLength = 30
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            ' Closes the Alphanumerics fieldset and opens Special Characters, which pairs each
            ' checkbox with a text box on the row below.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                </fieldset>" & vbCrLf &
                "                <br />" & vbCrLf &
                "                <fieldset class=""fieldset3"" style=""width: 620px; padding-top: 10px;"">" & vbCrLf &
                "                <legend>Special Characters</legend>" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeSpecialChars() As CheckBox
            Dim ctrl As New CheckBox()
            ' This checkbox and the SpecialChars box below form a pair. The text box holds the
            ' characters and the checkbox switches them on.
            Me.IncludeSpecialChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeSpecialChars"
            ctrl.Text = "Include the following special characters"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpecialChars() As TextBox
            Dim ctrl As New TextBox()
            ' Shares the 250-pixel width and 30-character browser limit with PG_ExcludeChars.
            Me.SpecialChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SpecialChars"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.MaxLength = 30
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td><br />")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeBrackets() As CheckBox
            Dim ctrl As New CheckBox()
            ' Pairs with BracketChars in the same way IncludeSpecialChars pairs with SpecialChars.
            Me.IncludeBrackets = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeBrackets"
            ctrl.Text = "Include the following brackets"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBracketChars() As TextBox
            Dim ctrl As New TextBox()
            Me.BracketChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BracketChars"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ' The bracket list allows only 15 characters, half the limit of the other character
            ' boxes on this tab.
            ctrl.MaxLength = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            ' Closes the Special Characters fieldset and opens the pattern fieldset, which reuses
            ' the fieldset2 class.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table> " & vbCrLf &
                "                    <br />" & vbCrLf &
                "                </fieldset>  " & vbCrLf &
                "                " & vbCrLf &
                "                <br />" & vbCrLf &
                "                <fieldset class=""fieldset2"" style=""width: 620px; padding-top: 10px;"">" & vbCrLf &
                "                <legend>Generate Using a Pattern</legend>" & vbCrLf &
                "                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratePattern() As CheckBox
            Dim ctrl As New CheckBox()
            Me.GeneratePattern = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratePattern"
            ' No RadAjaxManager1 setting names this checkbox. Because it sits inside MainPanel, a
            ' RadAjaxPanel, its automatic postback goes through that panel's ajax request.
            ctrl.AutoPostBack = True
            ' The text is set after AutoPostBack, but order does not matter here because both are
            ' plain property sets on the same control.
            ctrl.Text = "Generate based on a pattern of upper and lowercase letters, and numbers"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim ctrl As New LiteralControl("<br />" & vbCrLf & "                    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPattern() As TextBox
            Dim ctrl As New TextBox()
            Me.Pattern = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Pattern"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ' Caps the pattern at 30 letters. The hint's example "ullllnnnnssss" asks for 1
            ' upper-case letter, 4 lower-case, 4 numbers and 4 special characters, 13 characters
            ' in all.
            ctrl.MaxLength = 30
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            ' The hint is static text. Changing the letters the pattern accepts also means
            ' updating this line.
            Dim ctrl As New LiteralControl("<br />" & vbCrLf &
                "                    l for Lowercase, u for uppercase, n for numbers and s for special characters i.e. ullllnnnnssss" & vbCrLf &
                "                </fieldset>                    " & vbCrLf &
                "            </div>" & vbCrLf &
                vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAlphaSpecPage() As Telerik.Web.UI.RadPageView
            ' The page view adds 31 children in strict alternation of markup literal and input
            ' control. Inserting a control means adding it together with the literal that frames
            ' it.
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            Me.AlphaSpecPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AlphaSpecPage"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control42())
            parser.AddParsedSubObject(Me.__BuildControlIncludeAlphaSpecial())
            parser.AddParsedSubObject(Me.__BuildControl__control43())
            parser.AddParsedSubObject(Me.__BuildControlMinLength())
            parser.AddParsedSubObject(Me.__BuildControl__control44())
            parser.AddParsedSubObject(Me.__BuildControlMaxLength())
            parser.AddParsedSubObject(Me.__BuildControl__control45())
            parser.AddParsedSubObject(Me.__BuildControlLowerCaseChars())
            parser.AddParsedSubObject(Me.__BuildControl__control46())
            parser.AddParsedSubObject(Me.__BuildControlUpperCaseChars())
            parser.AddParsedSubObject(Me.__BuildControl__control47())
            parser.AddParsedSubObject(Me.__BuildControlNumberChars())
            parser.AddParsedSubObject(Me.__BuildControl__control48())
            parser.AddParsedSubObject(Me.__BuildControlIncludeHigherAlphaRatio())
            parser.AddParsedSubObject(Me.__BuildControl__control49())
            parser.AddParsedSubObject(Me.__BuildControlIncludeAmbiguousChars())
            parser.AddParsedSubObject(Me.__BuildControl__control50())
            parser.AddParsedSubObject(Me.__BuildControlPG_ExcludeChars())
            parser.AddParsedSubObject(Me.__BuildControl__control51())
            parser.AddParsedSubObject(Me.__BuildControlIncludeSpecialChars())
            parser.AddParsedSubObject(Me.__BuildControl__control52())
            parser.AddParsedSubObject(Me.__BuildControlSpecialChars())
            parser.AddParsedSubObject(Me.__BuildControl__control53())
            parser.AddParsedSubObject(Me.__BuildControlIncludeBrackets())
            parser.AddParsedSubObject(Me.__BuildControl__control54())
            parser.AddParsedSubObject(Me.__BuildControlBracketChars())
            parser.AddParsedSubObject(Me.__BuildControl__control55())
            parser.AddParsedSubObject(Me.__BuildControlGeneratePattern())
            parser.AddParsedSubObject(Me.__BuildControl__control56())
            parser.AddParsedSubObject(Me.__BuildControlPattern())
            parser.AddParsedSubObject(Me.__BuildControl__control57())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            ' Closes the Alphanumerics tab and marks the start of the Word Phrases tab.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "    <!-- End of Alphanumerics & Special Characters Tab -->" & vbCrLf &
                vbCrLf &
                "    <!-- Beginning of Word Phrases Tab -->" & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "        <div style=""padding: 15px;"">" & vbCrLf &
                "        " & vbCrLf &
                "            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeWordPhrases() As CheckBox
            Dim ctrl As New CheckBox()
            Me.IncludeWordPhrases = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeWordPhrases"
            ctrl.Text = "Include Word Phrases"
            ctrl.AutoPostBack = True
            ' Same order as the other checkbox: ToggleWordPhraseValidation runs first, then the
            ' postback, which RadAjaxManager1 turns into a refresh of MainPanel alone.
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ToggleWordPhraseValidation(this);")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            ' Opens the Quantity & Length fieldset with a fixed height of 80 pixels, holding a
            ' two-row table.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "            <br /><br />" & vbCrLf &
                "            <fieldset style=""height: 80px; width: 620px;"">" & vbCrLf &
                "                <legend>Quantity & Length</legend>" & vbCrLf &
                "                    <div style=""padding-top: 5px; padding-left: 5px;"">" & vbCrLf &
                "                        <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""width: 150px; height: 25px;"">Number of Words : </td>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumberOfWords() As TextBox
            Dim ctrl As New TextBox()
            ' Validated by WP_NumberWords_RegularExpressionValidator and
            ' WP_NumberWords_RequiredFieldValidator through the ID string "NumberOfWords".
            Me.NumberOfWords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NumberOfWords"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""width: 150px;"">Maximum Word Length : </td>" & vbCrLf &
                "                            <td>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMaxWordLength() As TextBox
            Dim ctrl As New TextBox()
            ' Validated by the two WP_MaximumWords validators through the ID string
            ' "MaxWordLength".
            Me.MaxWordLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MaxWordLength"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            ' Closes the quantity fieldset and starts the Positioning fieldset, each wrapped in
            ' its own one-cell table.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        </table>" & vbCrLf &
                "                       " & vbCrLf &
                "                    </div>" & vbCrLf &
                "            </fieldset>" & vbCrLf &
                "            " & vbCrLf &
                "            <br />" & vbCrLf &
                "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    <fieldset style=""height: 95px; width: 620px;"">" & vbCrLf &
                "                        <legend>Positioning </legend>" & vbCrLf &
                "                            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As ListItem
            Dim item As New ListItem()
            ' The stored codes are P, A and I, not the display text. The text can be reworded
            ' freely, but changing a Value changes what gets read and saved. No item is
            ' preselected here.
            item.Value = "P"
            item.Text = "Prefix Words to Alphanumerics & Special Characters"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As ListItem
            Dim item As New ListItem()
            item.Value = "A"
            item.Text = "Append Words to Alphanumerics & Special Characters"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As ListItem
            Dim item As New ListItem()
            item.Value = "I"
            item.Text = "Insert Randomly into Alphanumerics & Special Characters"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(collection As ListItemCollection)
            ' Items are added in display order. Their position affects only layout, since the code
            ' reads the Value.
            collection.Add(Me.__BuildControl__control64())
            collection.Add(Me.__BuildControl__control65())
            collection.Add(Me.__BuildControl__control66())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlPrefixAppend() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            ' No item starts selected and no validator covers this list. If the user picks
            ' nothing, SelectedValue comes back as an empty string instead of P, A or I.
            Me.PrefixAppend = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PrefixAppend"
            ' Vertical repeat puts one radio button per row. AutoPostBack is off, so a choice is
            ' sent only with the next postback.
            ctrl.RepeatDirection = RepeatDirection.Vertical
            ctrl.AutoPostBack = False
            Me.__BuildControl__control63(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            ' Closes the Positioning fieldset and opens Separation with the same
            ' table-and-fieldset layout.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                    </fieldset>" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            </table>  " & vbCrLf &
                "            " & vbCrLf &
                "            <br />" & vbCrLf &
                "            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                <fieldset style=""height: 95px; width: 620px;"">" & vbCrLf &
                "                        <legend>Separation </legend>" & vbCrLf &
                "                            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As ListItem
            Dim item As New ListItem()
            ' The stored separation codes are D, S and N. As with PrefixAppend, the Value is what
            ' counts and no item starts selected.
            item.Value = "D"
            item.Text = "Separate Words with Dashes"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As ListItem
            Dim item As New ListItem()
            item.Value = "S"
            item.Text = "Separate Words with Spaces"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As ListItem
            Dim item As New ListItem()
            ' N means no separator. As with the other codes, the base class decides what each
            ' letter does.
            item.Value = "N"
            item.Text = "No Separation"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control68(collection As ListItemCollection)
            ' The three separation items go in as D, S and N, top to bottom.
            collection.Add(Me.__BuildControl__control69())
            collection.Add(Me.__BuildControl__control70())
            collection.Add(Me.__BuildControl__control71())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlSeparateWords() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            ' Built like PrefixAppend: vertical, no postback and nothing preselected, so an
            ' untouched list posts an empty SelectedValue.
            Me.SeparateWords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SeparateWords"
            ctrl.RepeatDirection = RepeatDirection.Vertical
            ctrl.AutoPostBack = False
            Me.__BuildControl__control68(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            ' Closes the Separation fieldset and the tab's padding div opened in
            ' __BuildControl__control59.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                </fieldset>" & vbCrLf &
                "                </td>               " & vbCrLf &
                "            </tr>" & vbCrLf &
                "            </table>  " & vbCrLf &
                "                                          " & vbCrLf &
                "        </div>                                                        " & vbCrLf &
                "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWordPhrasePage() As Telerik.Web.UI.RadPageView
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            ' The word phrase page view is the fourth page, index 3, and pairs with the Word
            ' Phrases tab.
            Me.WordPhrasePage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "WordPhrasePage"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control59())
            parser.AddParsedSubObject(Me.__BuildControlIncludeWordPhrases())
            parser.AddParsedSubObject(Me.__BuildControl__control60())
            parser.AddParsedSubObject(Me.__BuildControlNumberOfWords())
            parser.AddParsedSubObject(Me.__BuildControl__control61())
            parser.AddParsedSubObject(Me.__BuildControlMaxWordLength())
            parser.AddParsedSubObject(Me.__BuildControl__control62())
            parser.AddParsedSubObject(Me.__BuildControlPrefixAppend())
            parser.AddParsedSubObject(Me.__BuildControl__control67())
            parser.AddParsedSubObject(Me.__BuildControlSeparateWords())
            parser.AddParsedSubObject(Me.__BuildControl__control72())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf &
                "    <!-- End of Word Phrases Tab -->" & vbCrLf &
                "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPage1() As Telerik.Web.UI.RadMultiPage
            ' Holds the four page views in tab order. Only the selected one is shown, and
            ' RadTabStrip1 switches between them through its MultiPageID.
            Dim ctrl As New Telerik.Web.UI.RadMultiPage()
            Me.RadMultiPage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadMultiPage1"
            ' Must stay equal to RadTabStrip1.SelectedIndex, or the highlighted tab and the
            ' visible page differ on first load.
            ctrl.SelectedIndex = 0
            ' At 755 pixels, the multipage is two pixels narrower than the 757-pixel tab strip
            ' above it.
            ctrl.Width = New Unit(755.0, UnitType.Pixel)
            ctrl.CssClass = "multiPage"
            Dim parser As IParserAccessor = ctrl
            ' Page views go in at positions 0 to 3 with literal markup between them, which leaves
            ' the page views in the same order as the tabs.
            parser.AddParsedSubObject(Me.__BuildControl__control27())
            parser.AddParsedSubObject(Me.__BuildControlPasswordGeneratorDetailsPage())
            parser.AddParsedSubObject(Me.__BuildControl__control31())
            parser.AddParsedSubObject(Me.__BuildControlGeneratePasswordsPage())
            parser.AddParsedSubObject(Me.__BuildControl__control41())
            parser.AddParsedSubObject(Me.__BuildControlAlphaSpecPage())
            parser.AddParsedSubObject(Me.__BuildControl__control58())
            parser.AddParsedSubObject(Me.__BuildControlWordPhrasePage())
            parser.AddParsedSubObject(Me.__BuildControl__control73())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As LiteralControl
            Dim ctrl As New LiteralControl(" " & vbCrLf & "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As LiteralControl
            ' The link shows the text Save and also carries the tooltip set on the button.
            Dim ctrl As New LiteralControl("Save")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As LinkButton
            Dim ctrl As New LinkButton()
            Me.SaveButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' checkPageValid reads this element through getElementById('SaveButton') to check its
            ' disabled attribute. The rendered id must keep this value.
            ctrl.ID = "SaveButton"
            ctrl.CssClass = "stLink2"
            ' On the server, the postback also runs Page.Validate for the default group, which
            ' covers all eleven validators since none sets a ValidationGroup. Page.IsValid
            ' reflects them when Click is raised.
            ctrl.CausesValidation = True
            ' ToolTip renders as the anchor's title attribute.
            ctrl.ToolTip = "Save the password generation options"
            ' Returning false from checkPageValid cancels the LinkButton's postback, so Save only
            ' posts when client checks pass. checkPageValid is called with no group, and
            ' Page_ClientValidate then checks every enabled validator on the page whatever its
            ' group. That includes the Number of Passwords validators, so Save also needs that
            ' preview field filled.
            ctrl.OnClientClick = "return checkPageValid()"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control76())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim ctrl As New LiteralControl("Cancel")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCancelButton() As LinkButton
            Dim ctrl As New LinkButton()
            ' Sits next to Save inside ButtonDiv. Like Save, it has no Click handler attached in
            ' this tree.
            Me.CancelButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CancelButton"
            ctrl.CssClass = "stLink2"
            ' Cancel runs no validation, so the page can be left while fields are still invalid.
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control78())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonDiv() As HtmlGenericControl
            ' Built as an HtmlGenericControl with an ID so that the base class can reach the Save
            ' and Cancel row as a whole, for example through Visible.
            Dim ctrl As New HtmlGenericControl("div")
            Me.ButtonDiv = ctrl
            ctrl.ID = "ButtonDiv"
            ' The width of 757 pixels matches RadTabStrip1, so the right-aligned Save and Cancel
            ' links line up with the tab strip's right edge.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 757px; text-align: right; float: left; padding-top: 8px;")
            Dim parser As IParserAccessor = ctrl
            ' Save comes before Cancel, with whitespace literals between them so the two links do
            ' not run together.
            parser.AddParsedSubObject(Me.__BuildControl__control75())
            parser.AddParsedSubObject(Me.__BuildControlSaveButton())
            parser.AddParsedSubObject(Me.__BuildControl__control77())
            parser.AddParsedSubObject(Me.__BuildControlCancelButton())
            parser.AddParsedSubObject(Me.__BuildControl__control79())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As LiteralControl
            ' Adds an empty 321-pixel float beside ButtonDiv, then closes paddingContainer and
            ' innerPageContainer, which __BuildControl__control18 opened.
            Dim ctrl As New LiteralControl(vbCrLf &
                "        <div style=""width: 321px; text-align: right; float: left;""></div>" & vbCrLf &
                "        </div>" & vbCrLf &
                "        </div>" & vbCrLf &
                "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            ' MainPanel is the region the ajax calls re-render. Both RadAjaxManager1 triggers name
            ' it, and controls inside it post back through it.
            Dim ctrl As New Telerik.Web.UI.RadAjaxPanel()
            Me.MainPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MainPanel"
            ' The percentage width and height are relative to the panel's container, which is the
            ' outerPageContainer div.
            ctrl.Width = New Unit(100.0, UnitType.Percentage)
            ctrl.Height = New Unit(100.0, UnitType.Percentage)
            ctrl.CssClass = "mainPanel"
            Dim parser As IParserAccessor = ctrl
            ' The panel holds the title, the tab strip, the multipage and the button row in that
            ' order. The validators and the summary stay outside it.
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlImage2())
            parser.AddParsedSubObject(Me.__BuildControl__control19())
            parser.AddParsedSubObject(Me.__BuildControlGeneratorLabel())
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControlRadTabStrip1())
            parser.AddParsedSubObject(Me.__BuildControl__control26())
            parser.AddParsedSubObject(Me.__BuildControlRadMultiPage1())
            parser.AddParsedSubObject(Me.__BuildControl__control74())
            parser.AddParsedSubObject(Me.__BuildControlButtonDiv())
            parser.AddParsedSubObject(Me.__BuildControl__control80())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As LiteralControl
            ' Closes outerPageContainer, opened by __BuildControl__control17 just before
            ' MainPanel.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "    </div>" & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumberPasswords_ExpressionValidator() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            Me.NumberPasswords_ExpressionValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NumberPasswords_ExpressionValidator"
            ' ControlToValidate is a plain ID string, looked up when validation runs. Renaming the
            ' NoPasswords box means updating both validators that point at it.
            ctrl.ControlToValidate = "NoPasswords"
            ' With Display set to None, nothing shows beside the field. The message appears only
            ' in ValidationSummary1's alert, which is why each ErrorMessage names the tab the
            ' field sits on.
            ctrl.Display = ValidatorDisplay.None
            ' The whole value must match, so only digits pass: "12" passes, while "-3", "4.5" and
            ' "1 2" fail. An empty box is never checked by a RegularExpressionValidator, which is
            ' why each of these fields also has a RequiredFieldValidator.
            ctrl.ValidationExpression = "\b\d+\b"
            ctrl.ErrorMessage = "Please enter a positive integer value for Number of Passwords - Generate Passwords Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumberPasswords_RequiredFieldValidator() As RequiredFieldValidator
            ' Pairs with NumberPasswords_ExpressionValidator. The required check catches an empty
            ' box and the expression check catches a non-numeric one, so "" and "abc" each raise
            ' one message.
            Dim ctrl As New RequiredFieldValidator()
            Me.NumberPasswords_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NumberPasswords_RequiredFieldValidator"
            ' Points at the same NoPasswords ID as the expression validator. Both must change if
            ' the box is renamed.
            ctrl.ControlToValidate = "NoPasswords"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Number of Passwords is a required field - Generate Passwords Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control83() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    " & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAS_MinLength_ExpressionsValidator() As RegularExpressionValidator
            ' Checks Min Length, as the Alpha & Numerics half of the pair whose required partner
            ' is AS_MinLength_RequiredFieldValidator.
            Dim ctrl As New RegularExpressionValidator()
            Me.AS_MinLength_ExpressionsValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' The head script refers to this validator by the exact name
            ' AS_MinLength_ExpressionsValidator, with the extra "s". Renaming the ID means
            ' renaming it in ToggleAlphaSpecialValidation too.
            ctrl.ID = "AS_MinLength_ExpressionsValidator"
            ' Both MinLength validators reach the text box through this ID string. Nothing
            ' compares MinLength with MaxLength, so a minimum of 20 with a maximum of 8 passes
            ' both.
            ctrl.ControlToValidate = "MinLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ValidationExpression = "\b\d+\b"
            ctrl.ErrorMessage = "Please enter a positive integer value for Min Length - Alpha & Numerics Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAS_MaxLength_ExpressionValidator() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            Me.AS_MaxLength_ExpressionValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AS_MaxLength_ExpressionValidator"
            ' The expression validator for Max Length. Its required partner is
            ' AS_MaxLength_RequiredFieldValidator.
            ctrl.ControlToValidate = "MaxLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ValidationExpression = "\b\d+\b"
            ctrl.ErrorMessage = "Please enter a positive integer value for Max Length - Alpha & Numerics Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control85() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAS_MinLength_RequiredFieldValidator() As RequiredFieldValidator
            ' One of the four validators that ToggleAlphaSpecialValidation switches by name. When
            ' IncludeAlphaSpecial is unticked, it is disabled in the browser along with the other
            ' three.
            Dim ctrl As New RequiredFieldValidator()
            Me.AS_MinLength_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AS_MinLength_RequiredFieldValidator"
            ctrl.ControlToValidate = "MinLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Min Length is a required field - Alpha & Numerics Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAS_MaxLength_RequiredFieldValidator() As RequiredFieldValidator
            ' The last of the four Alpha & Numerics validators named in the toggle script.
            Dim ctrl As New RequiredFieldValidator()
            Me.AS_MaxLength_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AS_MaxLength_RequiredFieldValidator"
            ctrl.ControlToValidate = "MaxLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Max Length is a required field - Alpha & Numerics Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWP_NumberWords_RegularExpressionValidator() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            Me.WP_NumberWords_RegularExpressionValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' ToggleWordPhraseValidation uses this ID and the three that follow by name. The IDs
            ' and the script must change together.
            ctrl.ID = "WP_NumberWords_RegularExpressionValidator"
            ' Both NumberOfWords validators use this ID string to find the Number of Words box on
            ' the Word Phrases tab.
            ctrl.ControlToValidate = "NumberOfWords"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ValidationExpression = "\b\d+\b"
            ctrl.ErrorMessage = "Please enter a positive integer value for Number Of Words - Word Phrases Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWP_MaximumWords_RegularExpressionValidator() As RegularExpressionValidator
            ' Checks Maximum Word Length and is switched with the rest of the Word Phrases group
            ' by ToggleWordPhraseValidation.
            Dim ctrl As New RegularExpressionValidator()
            Me.WP_MaximumWords_RegularExpressionValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "WP_MaximumWords_RegularExpressionValidator"
            ctrl.ControlToValidate = "MaxWordLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ValidationExpression = "\b\d+\b"
            ctrl.ErrorMessage = "Please enter a positive integer value for Maximum Word Length - Word Phrases Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWP_NumberWords_RequiredFieldValidator() As RequiredFieldValidator
            ' Its required partner is WP_NumberWords_RegularExpressionValidator, and both are
            ' switched together by the word phrase toggle.
            Dim ctrl As New RequiredFieldValidator()
            Me.WP_NumberWords_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "WP_NumberWords_RequiredFieldValidator"
            ctrl.ControlToValidate = "NumberOfWords"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Number Of Words is a required field - Word Phrases Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWP_MaximumWords_RequiredFieldValidator() As RequiredFieldValidator
            ' The fourth validator named in ToggleWordPhraseValidation.
            Dim ctrl As New RequiredFieldValidator()
            Me.WP_MaximumWords_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "WP_MaximumWords_RequiredFieldValidator"
            ctrl.ControlToValidate = "MaxWordLength"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Maximum Word Length is a required field - Word Phrases Tab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    " & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator10() As RequiredFieldValidator
            ' Unlike the eight tab validators, no toggle script names this one, so the browser
            ' never disables it.
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator10 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator10"
            ' Only the policy name is required. The description has no validator and may be left
            ' empty.
            ctrl.ControlToValidate = "GeneratorName"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Password Generator Name is a required field"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As LiteralControl
            Dim ctrl As New LiteralControl("    " & vbCrLf & "    ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidationSummary1() As ValidationSummary
            ' The summary is the only place validator messages appear, since every validator sets
            ' Display to None. It collects messages from the default group, which every validator
            ' here belongs to.
            Dim ctrl As New ValidationSummary()
            Me.ValidationSummary1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidationSummary1"
            ' Errors appear only as a browser alert listing every failed validator's ErrorMessage.
            ' No summary text is written into the page.
            ctrl.ShowMessageBox = True
            ctrl.ShowSummary = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "    " & vbCrLf & " ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            ' form1 is the page's single server form. Every control that posts back, plus
            ' MainPanel and all the validators, is a descendant of it.
            Dim ctrl As New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            ' The form's children start with the script manager and the ajax manager, then the
            ' page wrapper and MainPanel, and end with the validators and the summary.
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(Me.__BuildControl__control9())
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlMainPanel())
            ' All validators are children of form1, not of MainPanel. An ajax refresh of MainPanel
            ' never re-renders them, and the head script can reach them as page-level variables
            ' named by their IDs.
            parser.AddParsedSubObject(Me.__BuildControl__control81())
            ' The validators are added in groups: Number of Passwords, then Alpha & Numerics, then
            ' Word Phrases, then the policy name. The summary lists failed messages in this order.
            parser.AddParsedSubObject(Me.__BuildControlNumberPasswords_ExpressionValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control82())
            parser.AddParsedSubObject(Me.__BuildControlNumberPasswords_RequiredFieldValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control83())
            parser.AddParsedSubObject(Me.__BuildControlAS_MinLength_ExpressionsValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control84())
            parser.AddParsedSubObject(Me.__BuildControlAS_MaxLength_ExpressionValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control85())
            parser.AddParsedSubObject(Me.__BuildControlAS_MinLength_RequiredFieldValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control86())
            parser.AddParsedSubObject(Me.__BuildControlAS_MaxLength_RequiredFieldValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control87())
            parser.AddParsedSubObject(Me.__BuildControlWP_NumberWords_RegularExpressionValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control88())
            parser.AddParsedSubObject(Me.__BuildControlWP_MaximumWords_RegularExpressionValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control89())
            parser.AddParsedSubObject(Me.__BuildControlWP_NumberWords_RequiredFieldValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control90())
            parser.AddParsedSubObject(Me.__BuildControlWP_MaximumWords_RequiredFieldValidator())
            parser.AddParsedSubObject(Me.__BuildControl__control91())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidator10())
            parser.AddParsedSubObject(Me.__BuildControl__control92())
            parser.AddParsedSubObject(Me.__BuildControlValidationSummary1())
            parser.AddParsedSubObject(Me.__BuildControl__control93())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As LiteralControl
            ' Closes the body opened by __BuildControl__control7 and the html element opened by
            ' __BuildControl__control2.
            Dim ctrl As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_passwordgenerator_edit_aspx)
            ' View state is encrypted on every response, whatever individual controls request. It
            ' is set before any child control is added, so it covers the whole tree.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' Culture is set before any control is built, so values the controls format during
            ' building use the request's culture.
            Me.InitializeCulture()
            ' The page itself is the root parent. Its five children in document order are the
            ' doctype and html opening, the head, the body opening, the form, and the closing
            ' tags.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControlHead1())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(Me.__BuildControl__control94())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: the base page initialises first, then the control tree is built, then
            ' the file dependencies are attached to the finished page.
            MyBase.FrameworkInitialize()
            ' Builds the whole tree in one pass. Because every control exists when this returns,
            ' later lifecycle stages can load view state and posted values into it.
            Me.__BuildControlTree(Me)
            ' Attaches the file list that the constructor wrapped, so a change to the page or its
            ' code-behind invalidates it.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Sets the page's ValidateRequestMode to Disabled once the tree exists. Child controls
            ' left at Inherit take this setting.
            Me.ValidateRequestMode = ValidateRequestMode.Disabled
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer instead of computing one on each request.
            Return 298899611
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Hands the request straight to the base page, which runs the full page lifecycle
            ' beginning with FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
