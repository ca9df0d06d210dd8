' Builds the server-side control tree for a page that links one password record, named from the
' session, to a reset script, an optional Windows account dependency and a set of hosts.
' FrameworkInitialize calls __BuildControlTree, which calls one builder per element in document
' order. Each builder creates a control, stores it in the page member of the same name, sets its
' properties, attaches its children through IParserAccessor.AddParsedSubObject and returns it to
' its parent builder. The static HTML between server controls travels in LiteralControl instances,
' so the order of the AddParsedSubObject calls is the order of the rendered markup. Partial
' refreshes are declared on the AJAX manager as pairs of a triggering control ID and the control
' IDs it repaints, and most builders report their control to an optional tracing helper that is
' found by reflection.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' The page type served for the linkscript markup. It inherits the code-behind class
    ''' passwords_shared_linkscript and assigns its controls to members inherited from that class.
    ''' It implements IRequiresSessionState so that Session can be read and written during the
    ''' request, which __RenderRadCodeBlock2 relies on when it reads the "Title" entry.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class passwords_shared_linkscript_aspx
        Inherits Global.passwords_shared_linkscript
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' This flag is shared by every instance in the application domain. It becomes True after
        ''' the first constructor has built the dependency list, so later requests reuse
        ''' __fileDependencies instead of building it again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the two virtual paths. It is built once in the constructor and
        ''' handed to AddWrappedFileDependencies each time FrameworkInitialize runs.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' The three MethodInfo fields are resolved once, when the type initializes. A field is
        ''' Nothing when the helper type or the named method cannot be found, and the matching
        ''' wrapper method then does nothing, so tracing can never stop the page from building.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        ''' <summary>
        ''' Runs on every request. It sets the app-relative path on each instance, fills the shared
        ''' dependency list only on the first construction, and raises the script timeout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/passwords/shared/linkscript.aspx"
            If Not __initialized Then
                ' New String(1) gives an upper bound of 1, which is two elements: the markup file
                ' and its code-behind. Adding a third dependency needs the bound raised to 2, or
                ' the assignment would go out of range.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/passwords/shared/linkscript.aspx"
                dependencies(1) = "~/passwords/shared/linkscript.aspx.vb"
                ' GetWrappedFileDependencies turns the virtual paths into the form that
                ' AddWrappedFileDependencies expects later. The result is cached in the shared
                ' field.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. 30000000 seconds divided by 86400 seconds per
            ' day is about 347 days, so long-running work on this page is not cut off by the
            ' normal request timeout.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off the automatic wiring of methods named like Page_Load. Any
        ''' lifecycle handler in the base class must therefore be attached explicitly, for example
        ''' with a Handles clause, or it will never run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Emits the doctype and the opening html element. It must be the first child added in
        ''' __BuildControlTree, because everything after it in the rendered output depends on that
        ''' order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' The control and the literal arguments are passed to the tracing helper unchanged.
            ' Nothing on this page reads them back, and the call does nothing when the helper was
            ' not resolved.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 210, 68, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Looks up the helper type by its assembly-qualified name with throwOnError and ignoreCase
        ''' both set to False. An assembly that cannot be loaded therefore yields Nothing instead of
        ''' an exception. GetMethod then searches for a public method by its exact name and also
        ''' returns Nothing when there is no match.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Invokes the helper as a static method, with a target of Nothing, passing the argument
        ''' array as its parameters. It skips the call without error when the MethodInfo was not
        ''' resolved.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Opens a traced region around one write to the render output. Every call in
        ''' __RenderRadCodeBlock2 is followed by EndRenderTracing on the same writer, so the two
        ''' calls must stay paired whenever writes are added or removed.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Closes the region opened by the last BeginRenderTracing call. The writer is the only
        ''' element of the argument array.
        ''' </summary>
        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Adds an inline style rule for the loadingImage class as the first child of the head,
        ''' ahead of the external stylesheet that the next builder links.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<style type=""text/css"">" & vbCrLf & ".loadingImage" & vbCrLf & "{" & vbCrLf & "    float: left;" & vbCrLf & "    padding-top: 5px;" & vbCrLf & "    padding-left: 5px;" & vbCrLf & "}" & vbCrLf & "</style>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 310, 123, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates a stylesheet link. The "~/" in Href is resolved against the application root
        ''' when the link renders. rel and type are written through IAttributeAccessor as plain
        ''' attributes, not through typed properties.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 433, 81, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Loads two script files into the head, in this order, before the inline functions that
        ''' RadCodeBlock1 adds later in the head.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.12.4.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 514, 172, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates an empty title element. Because it sits inside the server-side head, its text
        ''' can be set later through Page.Title.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 686, 15, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates an empty Literal in the head and keeps a reference in litHead, so that code can
        ''' insert head markup at run time. Its position after the title and before the script block
        ''' decides where that markup appears.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim ctrl As Literal = New Literal()
            Me.litHead = ctrl
            ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 703, 43, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Defines client functions for combo boxes and for searching. findFirstMatch returns the
        ''' first item whose lower-cased text starts with the typed text. For example, typing "lin"
        ''' against the items "Windows" and "Linux" returns "Linux", because "linux".indexOf("lin")
        ''' is 0. Empty text returns null and no match returns undefined; the callbacks skip both
        ''' through their if (item) checks. onItemsRequested highlights the match and
        ''' onDropDownClosing selects it. performSearch navigates to the href of SearchButton, which
        ''' for a LinkButton is a javascript: postback URL, so it triggers the same postback a click
        ''' would.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"">" & vbCrLf &
                "        function OnClientFocus(sender, args) {" & vbCrLf &
                "            sender.showDropDown();//show dropdown after entering some characters" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function onItemsRequested(sender, eventArgs) {" & vbCrLf &
                "            markFirstMatch(sender, function (item) { if (item) item.highlight(); });" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function onDropDownClosing(sender, eventArgs) {" & vbCrLf &
                "            markFirstMatch(sender, function (item) { if (item) item.select(); });" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function markFirstMatch(comboBox, action) {" & vbCrLf &
                "            action(findFirstMatch(comboBox));" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function findFirstMatch(comboBox) {" & vbCrLf &
                "            var text = comboBox.get_text();" & vbCrLf &
                "            if (!text) return null;" & vbCrLf &
                "            var items = comboBox.get_items();" & vbCrLf &
                "            for (var i = 0, length = items.get_count() ; i < length; i++) {" & vbCrLf &
                "                var item = items.getItem(i);" & vbCrLf &
                "                if (item.get_text().toLowerCase().indexOf(text) == 0)" & vbCrLf &
                "                    return item;" & vbCrLf &
                "            }" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function performSearch() {" & vbCrLf &
                "            window.location.href = document.getElementById('SearchButton').href; //.click() doesn't work in Firefox and Chrome, so had to replace with this" & vbCrLf &
                "        }" & vbCrLf &
                "    </script>" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 808, 1256, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the client script literal as its only child. Since Head1 adds this block as its
        ''' last child, the functions render at the end of the head.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            Dim child As LiteralControl = Me.__BuildControl__control7()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 752, 1335, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the server-side head in a fixed order: the style rule, the stylesheet link, the
        ''' script includes, the title, litHead and then the script block. HtmlHead("head") supplies
        ''' the tag name. Reordering these calls changes the order of the tags in the output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim child As Control = Me.__BuildControl__control3()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control4()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control5()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control6()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControllitHead()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadCodeBlock1()
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 278, 1818, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the head and opens the body. It must come between Head1 and form1 in
        ''' __BuildControlTree.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2096, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds only whitespace before the script manager, to keep the rendered indentation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2142, 6, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' AsyncPostBackTimeout is measured in seconds, so a partial postback may run for up to
        ''' 3600 s, which is one hour, before it times out on the client. The script manager must
        ''' come before every AJAX-enabled control in the form, which is why it is among the first
        ''' children of form1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim ctrl As Telerik.Web.UI.RadScriptManager = New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ctrl.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2148, 119, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2267, 6, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Names MainPanel as the control to repaint. Only the ID string is stored; it is resolved
        ''' against the page when the AJAX manager runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "MainPanel"
            Return updated
        End Function

        ''' <summary>
        ''' Fills the UpdatedControls collection that the parent setting passes in. The collection
        ''' is changed in place, and nothing is returned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control14()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' Declares that a postback started from MainPanel repaints MainPanel itself.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "MainPanel"
            Me.__BuildControl__control13(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "HostTypes"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "OperatingSystems"
            Return updated
        End Function

        ''' <summary>
        ''' Adds both HostTypes and OperatingSystems as controls to repaint. A request triggered by
        ''' HostTypes therefore refreshes both lists in one response.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control17()
            __ctrl.Add(updated)
            updated = Me.__BuildControl__control18()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' HostTypes has AutoPostBack set, so choosing a host type sends an asynchronous request.
        ''' Any changes the server makes to HostTypes or OperatingSystems then appear without a full
        ''' page reload.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "HostTypes"
            Me.__BuildControl__control16(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' LoadingPanelID names RadAjaxLoadingPanel1, which is shown over this target while the
        ''' request is pending. The ID string has to match the loading panel's ID exactly.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "RadAjaxPanel1"
            updated.LoadingPanelID = "RadAjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control21()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' Makes HostName a trigger whose request repaints RadAjaxPanel1 and shows the loading
        ''' panel while it runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "HostName"
            Me.__BuildControl__control20(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "Scripts"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control24()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' A postback from DependencyType repaints Scripts, so a new dependency type can change the
        ''' script list in place.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "DependencyType"
            Me.__BuildControl__control23(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "DependencyType"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control27()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' A postback from Scripts repaints DependencyType. Together with the setting keyed on
        ''' DependencyType, the two controls refresh each other, and each one's AutoPostBack is what
        ''' starts the request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "Scripts"
            Me.__BuildControl__control26(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Repaints the search results list and shows RadAjaxLoadingPanel1 while the search runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "SearchResultsListBox"
            updated.LoadingPanelID = "RadAjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control30()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' Makes SearchButton the trigger for refreshing the results. performSearch posts back
        ''' through this same button, so pressing Enter in HostName gets the same partial refresh as
        ''' a click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Telerik.Web.UI.AjaxSetting
            Dim setting As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "SearchButton"
            Me.__BuildControl__control29(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Adds six settings in this order: MainPanel, HostTypes, HostName, DependencyType, Scripts
        ''' and SearchButton. Each setting is keyed on AjaxControlID, the server ID of the control
        ''' whose postback is intercepted. A trigger that has no setting here posts back normally.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim setting As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control12()
            __ctrl.Add(setting)
            setting = Me.__BuildControl__control15()
            __ctrl.Add(setting)
            setting = Me.__BuildControl__control19()
            __ctrl.Add(setting)
            setting = Me.__BuildControl__control22()
            __ctrl.Add(setting)
            setting = Me.__BuildControl__control25()
            __ctrl.Add(setting)
            setting = Me.__BuildControl__control28()
            __ctrl.Add(setting)
        End Sub

        ''' <summary>
        ''' Builds the AJAX manager. ApplyStyleSheetSkin runs before any property is assigned, so
        ''' the values set below override the skin. AsyncPostBackTimeout is written as a raw
        ''' attribute string through IAttributeAccessor, and the settings are added directly into
        ''' the manager's own AjaxSettings collection.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ctrl As Telerik.Web.UI.RadAjaxManager = New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            CType(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control11(ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2273, 1815, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the outerPageContainer div. The literal in __BuildControl__control72, added after
        ''' MainPanel, closes it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4088, 74, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens three divs: innerPageContainer, paddingContainer and the title div.
        ''' __BuildControl__control33 closes the title div, __BuildControl__control70 closes
        ''' paddingContainer and __BuildControl__control71 closes innerPageContainer. Edits to any
        ''' of these literals must keep the tags balanced.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4262, 189, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Shows a 16-pixel icon before the heading text. ImageAlign.Baseline lines the icon up
        ''' with the text baseline.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Image
            Dim ctrl As Image = New Image()
            Me.Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ctrl.ImageUrl = "~/images/black-hosts-16.png"
            ctrl.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4451, 101, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the title div opened in __BuildControl__control32 and draws a 200-pixel divider
        ''' line below the heading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl("&nbsp;Add Dependency</div> " & vbCrLf & "    <div class=""line"" style=""width: 200px;""></div>  " & vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4552, 89, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Instead of holding child controls, this block is drawn by a render delegate. Its content
        ''' includes a session value read at render time, after the whole tree has been built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock2() As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock2 = ctrl
            ctrl.ID = "RadCodeBlock2"
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderRadCodeBlock2))
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4641, 274, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the instruction sentence in three traced pieces: a static prefix, the password
        ''' title taken from the session, and a static suffix. Each piece has its own pair of begin
        ''' and end tracing calls.
        ''' </summary>
        Private Sub __RenderRadCodeBlock2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/linkscript.aspx", 4697, 36, True})
            __w.Write(vbCrLf & "    To link the password <strong>'")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/linkscript.aspx", 4733, 45, False})
            ' Session("Title") is HTML-encoded before it is written, so characters that have a
            ' meaning in markup appear as text. For example, a title of "A&B" is written as
            ' "A&amp;B".
            __w.Write(System.Web.HttpUtility.HtmlEncode(Me.Session("Title")))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/linkscript.aspx", 4778, 114, True})
            __w.Write("'</strong> to a Host and Password Reset Script, please fill in the details below as appropriate.<br /><br />" & vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4915, 6, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the only tab. ApplyStyleSheetSkin runs before the text is set, so the text given
        ''' here wins over any skin value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As Telerik.Web.UI.RadTab
            Dim ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Script and Host Selection"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5129, 66, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the single tab to the strip's Tabs collection, which is passed in and changed in
        ''' place.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
            Dim tab As Telerik.Web.UI.RadTab = Me.__BuildControl__control36()
            __ctrl.Add(tab)
        End Sub

        ''' <summary>
        ''' MultiPageID links this strip to RadMultiPage1 by its ID, so selecting tab i shows page
        ''' view i. Both start at SelectedIndex 0, and with one tab and one page view the first view
        ''' is always the one shown. CausesValidation False lets tab clicks skip page validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStrip1() As Telerik.Web.UI.RadTabStrip
            Dim ctrl As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
            Me.RadTabStrip1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadTabStrip1"
            ctrl.Orientation = Telerik.Web.UI.TabStripOrientation.HorizontalTop
            ctrl.Width = New Unit(802.0R, UnitType.Pixel)
            ctrl.SelectedIndex = 0
            ctrl.MultiPageID = "RadMultiPage1"
            ctrl.Skin = "Metro"
            ctrl.CausesValidation = False
            Me.__BuildControl__control35(ctrl.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4921, 319, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            ' Adds whitespace between the tab strip and the multipage.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5240, 8, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            ' Writes an HTML comment that marks where the tab content begins, inside the multipage
            ' and before its page view.
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "     <!-- Beginning of Host Details Tab -->" & vbCrLf & vbCrLf & "         ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5355, 58, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens two padding divs, the script fieldset, its table and the first cell, which holds
        ''' Label4. __BuildControl__control40 and __BuildControl__control41 close these elements in
        ''' turn, and __BuildControl__control66 closes the two divs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "            <div style=""padding: 15px;"">" & vbCrLf &
                "                     " & vbCrLf &
                "                <div style=""padding-top: 10px; padding-left: 5px;"">" & vbCrLf &
                "                 <fieldset style=""height: 125px; width: 740px;"">" & vbCrLf &
                "                <legend>Password Reset or Post Reset Script</legend>" & vbCrLf &
                "                     Please select the appropriate Password Reset Script." & vbCrLf &
                "                <table>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""height: 25px; width: 150px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5470, 462, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The label for the script chooser. ApplyStyleSheetSkin runs before the text is assigned,
        ''' so the text set here overrides the skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim ctrl As Label = New Label()
            Me.Label4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label4"
            ctrl.Text = "Password Reset Script"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5932, 79, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Follows Label4 with a required-field asterisk. It then closes the label cell and opens
        ''' the cell that holds the Scripts combo box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""height: 25px;"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6011, 149, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The script chooser. Its item text comes from the "Description" field of the data bound
        ''' to it. Filter.Contains narrows the list to items that contain the typed text anywhere,
        ''' not only at the start. AllowCustomText False keeps the choice limited to existing items.
        ''' AutoPostBack, together with the Scripts setting on the AJAX manager, refreshes
        ''' DependencyType after each change.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScripts() As Telerik.Web.UI.RadComboBox
            Dim ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            Me.Scripts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Scripts"
            ctrl.Skin = "Metro"
            ctrl.Width = New Unit(483.0R, UnitType.Pixel)
            ctrl.AutoPostBack = True
            ctrl.MaxHeight = New Unit(300.0R, UnitType.Pixel)
            ctrl.CausesValidation = False
            ' The drop-down is 500 pixels wide, 17 pixels wider than the 483-pixel box. Together
            ' with NoWrap, this lets long descriptions show on one line.
            ctrl.DropDownWidth = New Unit(500.0R, UnitType.Pixel)
            ctrl.NoWrap = True
            ctrl.Filter = Telerik.Web.UI.RadComboBoxFilter.Contains
            ctrl.AllowCustomText = False
            ctrl.MarkFirstMatch = False
            ctrl.DataTextField = "Description"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6160, 397, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the script table and fieldset, adds the note about post-reset scripts, and opens
        ''' the Windows account dependency fieldset with the cell for Label5.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "                     <br />" & vbCrLf &
                "                     <strong>Note: </strong> If you wish to execute a script Post Reset, you do not need to select a dependency, or Host record below to link it to - you can execute any custom script you like. The order in which scripts are executed can also be changed on the previous screen)." & vbCrLf &
                "                </fieldset>" & vbCrLf &
                vbCrLf &
                "                <br />" & vbCrLf &
                "                " & vbCrLf &
                "                <fieldset style=""height: 130px; width: 740px;"">" & vbCrLf &
                "                <legend>Windows Account Dependency</legend>" & vbCrLf &
                "                     If the selected Reset Script is for one of the Windows Account 'Dependencies' types below, enter appropriate details here.<br /><br />" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                         <tr>" & vbCrLf &
                "                            <td style=""height: 25px; width: 120px; vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6557, 916, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The label for the dependency name text box that follows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim ctrl As Label = New Label()
            Me.Label5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label5"
            ctrl.Text = "Dependency Name"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7473, 73, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""height: 25px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7546, 91, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' A single-line text box for the dependency name. MaxLength 100 renders a maxlength
        ''' attribute, which limits entry in the browser to 100 characters. AutoPostBack False means
        ''' that typing alone never posts back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDependencyName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.DependencyName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DependencyName"
            ctrl.Width = New Unit(480.0R, UnitType.Pixel)
            ctrl.MaxLength = 100
            ctrl.AutoPostBack = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7637, 113, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds hint text under the name box that lists the kinds of account dependency, then
        ''' starts the row for the dependency type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                                <br />" & vbCrLf &
                "                                Name of the Windows Service (Display Name), Scheduled Task, IIS Application Pool or COM+ Component" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""height: 30px; width: 120px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7750, 338, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The label for the dependency type radio list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As Label = New Label()
            Me.Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Dependency Type"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8088, 73, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the label cell and opens the cell that holds the DependencyType radio list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""height: 30px;"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8161, 125, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' "Ignore" is preselected, so the radio list always starts with one choice made. In each
        ''' of the five items Value equals Text, so server code reads back the displayed string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "Ignore"
            item.Selected = True
            item.Text = "Ignore"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "Windows Service"
            item.Text = "Windows Service"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "IIS Application Pool"
            item.Text = "IIS Application Pool"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "Scheduled Task"
            item.Text = "Scheduled Task"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "COM+ Component"
            item.Text = "COM+ Component"
            Return item
        End Function

        ''' <summary>
        ''' Adds the five items in order. Because the list repeats horizontally, this is their order
        ''' from left to right on screen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control46()
            __ctrl.Add(item)
            item = Me.__BuildControl__control47()
            __ctrl.Add(item)
            item = Me.__BuildControl__control48()
            __ctrl.Add(item)
            item = Me.__BuildControl__control49()
            __ctrl.Add(item)
            item = Me.__BuildControl__control50()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' The dependency type radio list. AutoPostBack, together with the DependencyType setting
        ''' on the AJAX manager, repaints Scripts whenever the selection changes. CausesValidation
        ''' False keeps that postback from running page validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDependencyType() As RadioButtonList
            Dim ctrl As RadioButtonList = New RadioButtonList()
            Me.DependencyType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DependencyType"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.CausesValidation = False
            ctrl.AutoPostBack = True
            Me.__BuildControl__control45(ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8286, 720, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the dependency fieldset and opens the 460-pixel host fieldset, with an inner
        ''' padding div and the first search cell labelled "Host Name".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                </fieldset>" & vbCrLf &
                "                <br />" & vbCrLf &
                vbCrLf &
                "                <fieldset style=""height: 460px; width: 740px;"">" & vbCrLf &
                "                <legend>Link to Host(s) </legend>" & vbCrLf &
                "                <div style=""padding-top: 5px; padding-left: 5px;"">" & vbCrLf &
                vbCrLf &
                "                    If you want to execute the script above against one or more hosts, please select them below." & vbCrLf &
                "                    <br /><br />" & vbCrLf &
                "                " & vbCrLf &
                "                <table style=""border: 0px;"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">" & vbCrLf &
                "                            Host Name : ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9006, 676, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The host name search box. Its onkeydown handler catches Enter (keyCode 13), calls
        ''' performSearch and returns false. Returning false cancels the key's default action, so
        ''' the browser does not submit the form through some other button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHostName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.HostName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HostName"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.MaxLength = 100
            ctrl.Height = New Unit(18.0R, UnitType.Pixel)
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { performSearch(); return false; }")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9682, 195, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds a 20-pixel spacer cell and opens the cell for the host type filter.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">" & vbCrLf &
                "                            Host Type : &nbsp;" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9877, 251, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' A single-choice host type filter with contains-style filtering and AutoPostBack. Through
        ''' the HostTypes setting, each change repaints both this list and OperatingSystems.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHostTypes() As Telerik.Web.UI.RadComboBox
            Dim ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            Me.HostTypes = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HostTypes"
            ctrl.Skin = "Metro"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.AutoPostBack = True
            ctrl.MaxHeight = New Unit(300.0R, UnitType.Pixel)
            ctrl.CausesValidation = False
            ctrl.DropDownWidth = New Unit(290.0R, UnitType.Pixel)
            ctrl.NoWrap = True
            ctrl.Filter = Telerik.Web.UI.RadComboBoxFilter.Contains
            ctrl.AllowCustomText = False
            ctrl.MarkFirstMatch = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10128, 371, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds another spacer cell and opens the cell for the operating system filter.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">" & vbCrLf &
                "                            Operating System : &nbsp;" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10499, 258, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' CheckBoxes True lets the user tick several operating systems. EmptyMessage is the
        ''' placeholder shown while nothing is ticked. Unlike HostTypes, this list sets no Filter.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlOperatingSystems() As Telerik.Web.UI.RadComboBox
            Dim ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            Me.OperatingSystems = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "OperatingSystems"
            ctrl.Skin = "Metro"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.AutoPostBack = True
            ctrl.MaxHeight = New Unit(300.0R, UnitType.Pixel)
            ctrl.CausesValidation = False
            ctrl.DropDownWidth = New Unit(290.0R, UnitType.Pixel)
            ctrl.CheckBoxes = True
            ctrl.NoWrap = True
            ctrl.EmptyMessage = "-- Select OS --"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10757, 362, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds a spacer cell and opens a vertically centred cell with a line break, which pushes
        ''' the Search link down level with the combo boxes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: middle;""><br />" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11119, 212, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The Search link. CausesValidation False lets a search run without page validation. The
        ''' client script finds this element by the literal id 'SearchButton', so its rendered id
        ''' must stay exactly that for Enter in HostName to keep working.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlSearchButton() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            Me.SearchButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SearchButton"
            ctrl.CssClass = "stLink2"
            ctrl.Text = "Search"
            ctrl.CausesValidation = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11331, 124, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the search table and adds the heading above the database type chooser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                vbCrLf &
                "                </table>" & vbCrLf &
                "                     <div style=""padding-bottom: 3px;"">Database Server Type</div>" & vbCrLf &
                "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11455, 191, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates one of five fixed database type items. Text and Value are the same string, so
        ''' server code sees the displayed name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As Telerik.Web.UI.RadComboBoxItem
            Dim ctrl As Telerik.Web.UI.RadComboBoxItem = New Telerik.Web.UI.RadComboBoxItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "MariaDB"
            ctrl.Value = "MariaDB"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11864, 58, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As Telerik.Web.UI.RadComboBoxItem
            Dim ctrl As Telerik.Web.UI.RadComboBoxItem = New Telerik.Web.UI.RadComboBoxItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "MySQL"
            ctrl.Value = "MySQL"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11948, 54, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As Telerik.Web.UI.RadComboBoxItem
            Dim ctrl As Telerik.Web.UI.RadComboBoxItem = New Telerik.Web.UI.RadComboBoxItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Oracle"
            ctrl.Value = "Oracle"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12028, 56, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As Telerik.Web.UI.RadComboBoxItem
            Dim ctrl As Telerik.Web.UI.RadComboBoxItem = New Telerik.Web.UI.RadComboBoxItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "PostgreSQL"
            ctrl.Value = "PostgreSQL"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12158, 64, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As Telerik.Web.UI.RadComboBoxItem
            Dim ctrl As Telerik.Web.UI.RadComboBoxItem = New Telerik.Web.UI.RadComboBoxItem()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "SQL Server"
            ctrl.Value = "SQL Server"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12248, 64, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the five database types in alphabetical order. DatabaseServerType sets no Sort, so
        ''' this is also their display order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Telerik.Web.UI.RadComboBoxItemCollection)
            Dim item As Telerik.Web.UI.RadComboBoxItem = Me.__BuildControl__control57()
            __ctrl.Add(item)
            item = Me.__BuildControl__control58()
            __ctrl.Add(item)
            item = Me.__BuildControl__control59()
            __ctrl.Add(item)
            item = Me.__BuildControl__control60()
            __ctrl.Add(item)
            item = Me.__BuildControl__control61()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' A check-box list of database server types with a placeholder. It has no AutoPostBack and
        ''' no AJAX setting, so the ticked values reach the server only with the next postback, such
        ''' as Search or Save.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDatabaseServerType() As Telerik.Web.UI.RadComboBox
            Dim ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            Me.DatabaseServerType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DatabaseServerType"
            ctrl.Skin = "Metro"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.MaxHeight = New Unit(300.0R, UnitType.Pixel)
            ctrl.CheckBoxes = True
            ctrl.EmptyMessage = "-- Select Database Type --"
            Me.__BuildControl__control56(ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11646, 740, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the results table and writes the heading of its left column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                     <br /><br />" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""vertical-align: top;""><b>Hosts Search Results</b>" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12386, 218, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds the hosts found by a search and is repainted by the SearchButton setting. Multiple
        ''' selection allows several hosts to be picked at once, and Sort Ascending orders the items
        ''' by their text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlSearchResultsListBox() As Telerik.Web.UI.RadListBox
            Dim ctrl As Telerik.Web.UI.RadListBox = New Telerik.Web.UI.RadListBox()
            Me.SearchResultsListBox = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SearchResultsListBox"
            ctrl.Height = New Unit(270.0R, UnitType.Pixel)
            ctrl.Width = New Unit(345.0R, UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.SelectionMode = Telerik.Web.UI.ListBoxSelectionMode.Multiple
            ctrl.Sort = Telerik.Web.UI.RadListBoxSort.Ascending
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12604, 166, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the results cell and opens the middle cell, which holds the two transfer buttons.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12770, 103, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' A 24 by 24 pixel button labelled "&gt;&gt;", placed between the results list and the
        ''' applied-hosts list. Its margins are set as a raw style attribute.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlGrantViewButton() As Telerik.Web.UI.RadButton
            Dim ctrl As Telerik.Web.UI.RadButton = New Telerik.Web.UI.RadButton()
            Me.GrantViewButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GrantViewButton"
            ctrl.Width = New Unit(24.0R, UnitType.Pixel)
            ctrl.Height = New Unit(24.0R, UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.Text = ">>"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; margin-left: 4px;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12873, 167, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds whitespace between the two transfer buttons.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13040, 34, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' A 24 by 24 pixel button labelled "&lt;&lt;", styled like GrantViewButton and placed just
        ''' below it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRevokeViewButton() As Telerik.Web.UI.RadButton
            Dim ctrl As Telerik.Web.UI.RadButton = New Telerik.Web.UI.RadButton()
            Me.RevokeViewButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RevokeViewButton"
            ctrl.Width = New Unit(24.0R, UnitType.Pixel)
            ctrl.Height = New Unit(24.0R, UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.Text = "<<"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; margin-left: 4px;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13074, 168, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the middle cell and opens the right column with its heading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""vertical-align: top;""><b>Applied to Host(s)</b>" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13242, 161, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Lists the hosts applied to the script. It uses multiple selection and ascending sort
        ''' like the results list. AutoPostBack is set with CausesValidation False, so changes post
        ''' back without running page validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlSelectedHostsListBox() As Telerik.Web.UI.RadListBox
            Dim ctrl As Telerik.Web.UI.RadListBox = New Telerik.Web.UI.RadListBox()
            Me.SelectedHostsListBox = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SelectedHostsListBox"
            ctrl.Height = New Unit(270.0R, UnitType.Pixel)
            ctrl.Width = New Unit(345.0R, UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.SelectionMode = Telerik.Web.UI.ListBoxSelectionMode.Multiple
            ctrl.AutoPostBack = True
            ctrl.Sort = Telerik.Web.UI.RadListBoxSort.Ascending
            ctrl.CausesValidation = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13403, 211, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the results table, the inner padding div, the host fieldset and the two divs
        ''' opened in __BuildControl__control39, then ends the page view's markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            </fieldset>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13614, 199, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the only page view. Literals alternate with the form controls so that the table
        ''' and fieldset markup wraps each control. The order of these calls must match the open and
        ''' close tags that the literals split between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHostDetailsPage() As Telerik.Web.UI.RadPageView
            Dim ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            Me.HostDetailsPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HostDetailsPage"
            Dim child As Control = Me.__BuildControl__control39()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlLabel4()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control40()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlScripts()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control41()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlLabel5()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control42()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlDependencyName()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control43()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlLabel1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control44()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlDependencyType()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control51()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlHostName()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control52()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlHostTypes()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control53()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlOperatingSystems()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control54()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlSearchButton()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control55()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlDatabaseServerType()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control62()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlSearchResultsListBox()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control63()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlGrantViewButton()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control64()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRevokeViewButton()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control65()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlSelectedHostsListBox()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control66()
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5413, 8422, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes an HTML comment marking the end of the tab content, just before the multipage
        ''' closes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "        <!-- End of Host Details Tab -->" & vbCrLf & "     ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13835, 51, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' SelectedIndex 0 selects HostDetailsPage, the only page view. The multipage is 800 pixels
        ''' wide, 2 pixels narrower than the 802-pixel tab strip above it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPage1() As Telerik.Web.UI.RadMultiPage
            Dim ctrl As Telerik.Web.UI.RadMultiPage = New Telerik.Web.UI.RadMultiPage()
            Me.RadMultiPage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadMultiPage1"
            ctrl.SelectedIndex = 0
            ctrl.Width = New Unit(800.0R, UnitType.Pixel)
            ctrl.CssClass = "multiPage"
            Dim child As Control = Me.__BuildControl__control38()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlHostDetailsPage()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control67()
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5248, 8661, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens a right-aligned table row that holds the Save and Cancel links below the
        ''' multipage.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
                "        " & vbCrLf &
                "        <table style=""border: 0px; width: 805px; padding-top: 5px;"">" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td style=""text-align: right;"">" & vbCrLf &
                "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13909, 157, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The Save link. It does not set CausesValidation, so it keeps the LinkButton default of
        ''' True and runs page validation before its click handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            Me.SaveButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SaveButton"
            ctrl.CssClass = "stLink2"
            ctrl.Text = "Save"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14066, 95, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds whitespace between the Save and Cancel links.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14161, 18, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The Cancel link. CausesValidation False lets it post back even when fields would fail
        ''' validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCancelButton() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            Me.CancelButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CancelButton"
            ctrl.CssClass = "stLink2"
            ctrl.CausesValidation = False
            ctrl.Text = "Cancel"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14179, 124, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the button table and the paddingContainer div opened in
        ''' __BuildControl__control32.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "         </tr>" & vbCrLf & "        </table>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "         ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14303, 82, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' The 50 by 50 pixel loading indicator that two AJAX targets name through LoadingPanelID.
        ''' EnableSkinTransparency together with BackgroundTransparency 100 makes its background
        ''' fully transparent, so the content underneath stays visible.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxLoadingPanel1() As Telerik.Web.UI.RadAjaxLoadingPanel
            Dim ctrl As Telerik.Web.UI.RadAjaxLoadingPanel = New Telerik.Web.UI.RadAjaxLoadingPanel()
            Me.RadAjaxLoadingPanel1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxLoadingPanel1"
            ctrl.Width = New Unit(50.0R, UnitType.Pixel)
            ctrl.Height = New Unit(50.0R, UnitType.Pixel)
            ctrl.Skin = "Metro"
            ctrl.EnableSkinTransparency = True
            ctrl.BackgroundTransparency = 100
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14385, 199, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the innerPageContainer div opened in __BuildControl__control32.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "         </div>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14584, 29, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' An AJAX panel at 100% width and height that holds everything from the heading through
        ''' the loading indicator. The AJAX setting keyed on MainPanel repaints the whole panel when
        ''' the panel is the trigger.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim ctrl As Telerik.Web.UI.RadAjaxPanel = New Telerik.Web.UI.RadAjaxPanel()
            Me.MainPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MainPanel"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.Height = New Unit(100.0R, UnitType.Percentage)
            ctrl.CssClass = "mainPanel"
            Dim child As Control = Me.__BuildControl__control32()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlImage2()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control33()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadCodeBlock2()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control34()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadTabStrip1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control37()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadMultiPage1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control68()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlSaveButton()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control69()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlCancelButton()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control70()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadAjaxLoadingPanel1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control71()
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4162, 10474, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the outerPageContainer div opened in __BuildControl__control31.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14636, 22, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the server form. The script manager and the AJAX manager come before MainPanel,
        ''' so they exist before any control they serve, and the container literals surround
        ''' MainPanel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim child As Control = Me.__BuildControl__control9()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadScriptManager1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control10()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control31()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlMainPanel()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control72()
            parser.AddParsedSubObject(child)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2110, 12555, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the body and html elements. It must be the last child added to the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14665, 20, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' ViewStateEncryptionMode.Always is set before any child exists, so this page's view state
        ''' is always encrypted whatever its controls request. InitializeCulture runs before any
        ''' builder, so culture-dependent work during construction sees the request culture. The
        ''' five top-level children are then added in document order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As passwords_shared_linkscript_aspx)
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim child As Control = Me.__BuildControl__control2()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlHead1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control8()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControlform1()
            parser.AddParsedSubObject(child)
            child = Me.__BuildControl__control73()
            parser.AddParsedSubObject(child)
        End Sub

        ''' <summary>
        ''' Calls the base class first, then builds the whole control tree, registers the two file
        ''' dependencies and finally calls ValidateInput. ValidateInput marks Form, QueryString and
        ''' Cookies for validation when they are read, which raises HttpRequestValidationException
        ''' for values that look like markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant that identifies this page type to the framework, which uses it
        ''' when checking view state. Changing the value changes that identity.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1932110440
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page pipeline, which runs FrameworkInitialize
        ''' and the normal page lifecycle.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
