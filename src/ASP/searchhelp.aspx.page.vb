' Builds the whole control tree of the search help page in code, from the doctype literal down to
' the closing html tag, and passes each new control to an optional tracing helper.
' FrameworkInitialize calls __BuildControlTree, which calls one builder for each top-level piece
' and adds the results to the page in document order. Those builders call smaller builders for
' their children, so the order of the calls is the render order. Static markup is held as
' LiteralControl text, and its opening and closing tags are often split across separate literals
' with server controls placed between them. The only shared state is a dependency list built once
' for the type and the reflected tracing method, which may be Nothing.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class help_searchhelp_aspx
        Inherits Global.help_searchhelp

        ''' <summary>
        ''' Set by the first instance that is constructed, so the dependency list below is built
        ''' only once for the type and every later instance reuses __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the markup and code-behind paths; it is filled in the
        ''' constructor and read only in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the type is first used. It is Nothing whenever the tracing assembly
        ''' or its SetTraceData method cannot be found, and every trace call then does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        ''' <summary>
        ''' DebuggerNonUserCode, which is on most members here, makes the debugger step over them by
        ''' default when Just My Code is on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Sets the app-relative path of this page, which the framework uses as the base for
            ' resolving relative paths from it.
            Me.AppRelativeVirtualPath = "~/help/searchhelp.aspx"
            If Not __initialized Then
                ' Two slots, indexes 0 and 1: the markup file and its code-behind file.
                Dim dependencies(1) As String
                dependencies(0) = "~/help/searchhelp.aspx"
                dependencies(1) = "~/help/searchhelp.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 allows about 347 days before the request is
            ' ended for timeout. It is set on every construction, not only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off the automatic wiring of Page_Load-style handlers by method
        ''' name, so page events reach code only through explicit Handles clauses or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' The doctype is emitted as plain text after blank lines and is not parsed or checked
            ' on the server.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf)
            ' Every builder fills a five-slot array the same way: the new control, Nothing, two
            ' integers passed on unchanged, and a flag that is True for LiteralControl text and
            ' False for server controls. The array goes straight to __PageInspector_SetTraceData.
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 106
            traceData(3) = 25
            traceData(4) = True
            ' When the tracing method was not found, this call does nothing, so rendering never
            ' depends on the helper being present.
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            ' Passing False for throwOnError makes a missing assembly or type return Nothing
            ' instead of throwing, and the second False keeps the type-name lookup case sensitive.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod looks for a public method with exactly this name and returns Nothing
                ' if there is none. If more than one overload matches, it throws
                ' AmbiguousMatchException instead.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The helper is invoked as a shared method, with Nothing as the target and the
                ' array elements as its arguments. If the array length does not match the helper's
                ' parameter count, Invoke throws.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            ' Opens the html element, whose closing tag is written by __BuildControl__control16,
            ' so these two literals must stay first and last among the page's element children.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 219
            traceData(3) = 49
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            ' The "~" prefix is resolved to the application root when the link renders. The script
            ' paths in __BuildControl__control5 are written out exactly as given.
            link.Href = "~/App_Themes/stylesheet-8000.css"
            ' HtmlLink has no typed properties for rel and type, so they are set through
            ' IAttributeAccessor and rendered as plain attributes.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Dim traceData(4) As Object
            traceData(0) = link
            traceData(1) = Nothing
            traceData(2) = 304
            traceData(3) = 81
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            ' jQuery is listed before the second library, and both come before the inline script
            ' in RadCodeBlock2, whose $(document).ready call needs jQuery to be loaded already.
            Dim literal As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>" & vbCrLf &
                "    ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 385
            traceData(3) = 171
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTitle
            ' The title is created here with no text and no children.
            Dim title As New HtmlTitle()
            Dim traceData(4) As Object
            traceData(0) = title
            traceData(1) = Nothing
            traceData(2) = 556
            traceData(3) = 15
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As WebControls.Literal
            ' Assigned to litHead so the page can reach this control through that field; it
            ' renders inside the head, right after the title.
            Dim headLiteral As New WebControls.Literal()
            litHead = headLiteral
            headLiteral.ID = "litHead"
            Dim traceData(4) As Object
            traceData(0) = headLiteral
            traceData(1) = Nothing
            traceData(2) = 573
            traceData(3) = 43
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return headLiteral
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            ' Sets overflow auto and 100% height on html, body and form, and defines the
            ' fixed-width styleN classes. ResizeWindow later calls changecss on the same three
            ' selectors when the content is taller than the browser.
            Dim literal As New LiteralControl(vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "        html,body,form " & vbCrLf &
                "        { " & vbCrLf &
                "        /* We need to change the autoflow here compare to stylesheet-7000.css as we are using a table to wrap all content so the Password Strength image will scroll with the page. " & vbCrLf &
                "            To ensure the image scrolls we need 'position: absolute' on the wrapping table */" & vbCrLf &
                "        overflow: auto; " & vbCrLf &
                "        padding: 0;" & vbCrLf &
                "        margin: 0;" & vbCrLf &
                "        height: 100%; " & vbCrLf &
                "        }" & vbCrLf &
                "        " & vbCrLf &
                "        .style3" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 483px;" & vbCrLf &
                "            text-align: left;" & vbCrLf &
                "            color: #494949;" & vbCrLf &
                "            font-weight: normal;" & vbCrLf &
                "            background-color: #f5f6f7;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style4" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 93px;" & vbCrLf &
                "            height: 16px;" & vbCrLf &
                "            text-align: center;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style5" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 483px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style7" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 483px;" & vbCrLf &
                "            text-align: left;" & vbCrLf &
                "            color: #494949;" & vbCrLf &
                "            font-weight: normal;" & vbCrLf &
                "            background-color: #f5f6f7;" & vbCrLf &
                "            height: 4px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style8" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 93px;" & vbCrLf &
                "            height: 8px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style9" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 64px;" & vbCrLf &
                "            height: 16px;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style11" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 64px;" & vbCrLf &
                "            height: 16px;" & vbCrLf &
                "            text-align: center;" & vbCrLf &
                "        }" & vbCrLf &
                "        .style12" & vbCrLf &
                "        {" & vbCrLf &
                "            width: 93px;" & vbCrLf &
                "            height: 8px;" & vbCrLf &
                "            text-align: center;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style>" & vbCrLf)
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 616
            traceData(3) = 1522
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            ' ResizeWindow measures innerPageContainer and adds 75 pixels for the footer. For
            ' example, content 600 pixels high in a 500-pixel browser gives 675, which is more
            ' than 500, so overflow is turned on, the container is set to 675 and the window to
            ' 480. In a 900-pixel browser the window is simply set to 675, and it is centered in
            ' both cases. GetRadWindow tries window.radWindow, then window.frameElement.radWindow,
            ' and otherwise returns null.
            Dim literal As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"">" & vbCrLf &
                vbCrLf &
                "    $(document).ready(function () {" & vbCrLf &
                "        ResizeWindow();" & vbCrLf &
                "    });" & vbCrLf &
                vbCrLf &
                "    //Automatically resize the window based on the different browser types" & vbCrLf &
                "    function ResizeWindow() {" & vbCrLf &
                "        //Get the Rad Window" & vbCrLf &
                "        var oWindow = GetRadWindow();" & vbCrLf &
                "        var BrowserHeight = $(window.top).height();" & vbCrLf &
                vbTab & "    var x = $('#innerPageContainer').outerHeight();" & vbCrLf &
                vbTab & "    var requiredHeight = x + 75; //Add extra height for the footer" & vbCrLf &
                vbCrLf &
                vbTab & "    if (requiredHeight > BrowserHeight) {" & vbCrLf &
                vbTab & "        //Since the RadWindow is higher than the browser window, we need to allow overflow to occur" & vbCrLf &
                vbTab & "        changecss('html', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        changecss('body', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        changecss('form', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        $('#innerPageContainer').height(requiredHeight); //Give the innerpage a little more height so we can see the entire page when scrolling occurs" & vbCrLf &
                vbTab & "        oWindow.set_height(BrowserHeight - 20);" & vbCrLf &
                vbTab & "    }" & vbCrLf &
                vbTab & "    else {" & vbCrLf &
                vbTab & "        oWindow.set_height(requiredHeight);" & vbCrLf &
                vbTab & "    }" & vbCrLf &
                vbCrLf &
                vbTab & "    oWindow.center();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function GetRadWindow() {" & vbCrLf &
                "        var oWindow = null;" & vbCrLf &
                "        if (window.radWindow) oWindow = window.radWindow; //Will work in Moz in all cases, including clasic dialog  " & vbCrLf &
                "        else if (window.frameElement.radWindow) oWindow = window.frameElement.radWindow; //IE (and Moz as well)  " & vbCrLf &
                vbCrLf &
                "        return oWindow;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function CloseWnd() {" & vbCrLf &
                "        GetRadWindow().close();" & vbCrLf &
                "    }" & vbCrLf &
                "    </script>" & vbCrLf &
                "    ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 2194
            traceData(3) = 1482
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock2() As Telerik.Web.UI.RadCodeBlock
            ' The code block gets the inline script literal as its only child, so the script
            ' renders inside the head after the style literal.
            Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock2 = codeBlock
            codeBlock.ID = "RadCodeBlock2"
            Dim script As LiteralControl = __BuildControl__control8()
            Dim parser As IParserAccessor = codeBlock
            parser.AddParsedSubObject(script)
            Dim traceData(4) As Object
            traceData(0) = codeBlock
            traceData(1) = Nothing
            traceData(2) = 2138
            traceData(3) = 1561
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return codeBlock
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' The constructor argument is the tag name that is rendered.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            ' Children are added in render order: stylesheet link, script tags, title, litHead,
            ' styles, then the inline script block. Moving the script block before the script tags
            ' would run $(document).ready before jQuery has loaded.
            Dim link As HtmlLink = __BuildControl__control4()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(link)
            Dim scripts As LiteralControl = __BuildControl__control5()
            parser.AddParsedSubObject(scripts)
            Dim title As HtmlTitle = __BuildControl__control6()
            parser.AddParsedSubObject(title)
            Dim headLiteral As WebControls.Literal = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            Dim styles As LiteralControl = __BuildControl__control7()
            parser.AddParsedSubObject(styles)
            Dim codeBlock As Telerik.Web.UI.RadCodeBlock = __BuildControlRadCodeBlock2()
            parser.AddParsedSubObject(codeBlock)
            Dim traceData(4) As Object
            traceData(0) = head
            traceData(1) = Nothing
            traceData(2) = 268
            traceData(3) = 3440
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 3708
            traceData(3) = 14
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 3754
            traceData(3) = 6
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            ' AsyncPostBackTimeout is in seconds, so a partial postback through this manager may
            ' run for up to 3600 seconds, one hour, before it times out.
            Dim scriptManager As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            scriptManager.AsyncPostBackTimeout = 3600
            Dim traceData(4) As Object
            traceData(0) = scriptManager
            traceData(1) = Nothing
            traceData(2) = 3760
            traceData(3) = 119
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return scriptManager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            ' Opens outerPageContainer. Its closing tag comes from __BuildControl__control15,
            ' which is added after MainPanel, so the panel renders inside this div.
            Dim literal As New LiteralControl(vbCrLf &
                "<div id=""outerPageContainer"" class=""outerPageContainer"" style=""overflow: auto !important;"">" & vbCrLf &
                "        ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 3879
            traceData(3) = 103
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            ' Opens three nested divs (innerPageContainer, paddingContainer and the title div) and
            ' leaves them open for Image2 and for the text in __BuildControl__control13, which
            ' closes them.
            Dim literal As New LiteralControl(vbCrLf &
                "        <div id=""innerPageContainer"" class=""innerPageContainer"">" & vbCrLf &
                "     <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "         <div class=""title"">")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 4082
            traceData(3) = 155
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As WebControls.Image
            Dim icon As New WebControls.Image()
            Image2 = icon
            ' The skin is applied before the ID and other properties are set, so the values
            ' assigned below replace any skin values for the same properties.
            icon.ApplyStyleSheetSkin(Me)
            icon.ID = "Image2"
            ' The "~" prefix is resolved against the application root when the image renders.
            icon.ImageUrl = "~/images/black-information-16.png"
            icon.ImageAlign = WebControls.ImageAlign.Baseline
            Dim traceData(4) As Object
            traceData(0) = icon
            traceData(1) = Nothing
            traceData(2) = 4237
            traceData(3) = 107
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return icon
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            ' Closes the title div opened in __BuildControl__control12, then, after the help text,
            ' closes paddingContainer and innerPageContainer and opens popupFooter for the Close
            ' button. Because the footer sits outside innerPageContainer, ResizeWindow adds a
            ' fixed 75 pixels for it.
            Dim literal As New LiteralControl("&nbsp;Search Help</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 240px;""></div>  " & vbCrLf &
                "        <br />" & vbCrLf &
                vbCrLf &
                "         Below is some information on the two types of search which are supported, as well as a list of the fields which will be searched. Searches are not case sensitive." & vbCrLf &
                vbCrLf &
                "         <br /><br />" & vbCrLf &
                "         <strong>Wildcard Searching</strong><br />" & vbCrLf &
                "         Wildcard searching can be achieved by simply entering one or more search criteria separated by spaces.<br /><br />" & vbCrLf &
                "         Example 1: <strong>Administrator</strong> -> You could use this criteria to find a match in any of the fields for the value of 'Administrator'<br />" & vbCrLf &
                "         Example 2: <strong>Administrator desktop1</strong> -> You could use this criteria to find a match for the UserName field of 'Administrator', and also a match for the Host field of 'desktop1'<br />" & vbCrLf &
                "         Example 3: <strong>sa SQL</strong> -> You could use this criteria to find a match for the UserName field of 'sa', and also a match in the Account Type field of 'SQL'<br />" & vbCrLf &
                "         " & vbCrLf &
                "         <br /><br />" & vbCrLf &
                "         " & vbCrLf &
                "         <strong>Exact Match Searching</strong><br />" & vbCrLf &
                "         Exact match searching can be achieved by surrounding your search criteria in double quotes.<br /><br />" & vbCrLf &
                "         Example: <strong>""admin login""</strong> -> With this search criteria, it will look for an exact match across any of the fields i.e. if Title = 'admin login', or Description = 'admin login', etc.<br />" & vbCrLf &
                vbCrLf &
                "        <br /><br />" & vbCrLf &
                vbCrLf &
                "        <strong>Searched Fields</strong><br />" & vbCrLf &
                "        Below is a list of all the fields which can be searched. The only exception to this is any Generic Fields which are configured to be encrypted.<br />" & vbCrLf &
                "        <ul>" & vbCrLf &
                "            <li>Title</li>" & vbCrLf &
                "            <li>Domain or Host (if configured for Password Resets)</li>" & vbCrLf &
                "            <li>UserName</li>" & vbCrLf &
                "            <li>Description</li>" & vbCrLf &
                "            <li>Account Type</li>" & vbCrLf &
                "            <li>Notes</li>" & vbCrLf &
                "            <li>URL</li>" & vbCrLf &
                "            <li>TreePath</li>" & vbCrLf &
                "            <li>All 10 Generic Fields</li>" & vbCrLf &
                vbCrLf &
                "        </ul>" & vbCrLf &
                vbCrLf &
                "        </div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "         <div id=""popupFooter"" class=""popupFooter"">" & vbCrLf &
                "            ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 4344
            traceData(3) = 2147
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton2() As WebControls.LinkButton
            Dim closeButton As New WebControls.LinkButton()
            Button2 = closeButton
            closeButton.ApplyStyleSheetSkin(Me)
            closeButton.ID = "Button2"
            closeButton.CssClass = "stLink2"
            closeButton.Text = "Close"
            ' The client handler closes the popup window through CloseWnd and returns false, which
            ' stops the LinkButton's postback, so no server click event runs from this button.
            closeButton.OnClientClick = "CloseWnd();return false;"
            ' The margin is set as a raw style attribute and renders alongside whatever the skin
            ' or CssClass provides.
            CType(closeButton, IAttributeAccessor).SetAttribute("style", "margin-right: 30px;")
            Dim traceData(4) As Object
            traceData(0) = closeButton
            traceData(1) = Nothing
            traceData(2) = 6491
            traceData(3) = 147
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return closeButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            ' Closes popupFooter, the last div opened inside the panel.
            Dim literal As New LiteralControl(vbCrLf & "        </div> " & vbCrLf & "        ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6638
            traceData(3) = 27
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            ' The panel holds everything from innerPageContainer through popupFooter, but not the
            ' outer container or the script manager.
            Dim panel As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            ' The panel fills its container at 100% in both directions.
            panel.Width = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            panel.Height = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            panel.CssClass = "mainPanel"
            ' The order of these additions matters. The header literal leaves divs open, Image2
            ' lands in the title div, the body literal closes those divs and opens the footer,
            ' Button2 lands in the footer, and the last literal closes it.
            Dim header As LiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(header)
            Dim icon As WebControls.Image = __BuildControlImage2()
            parser.AddParsedSubObject(icon)
            Dim body As LiteralControl = __BuildControl__control13()
            parser.AddParsedSubObject(body)
            Dim closeButton As WebControls.LinkButton = __BuildControlButton2()
            parser.AddParsedSubObject(closeButton)
            Dim footer As LiteralControl = __BuildControl__control14()
            parser.AddParsedSubObject(footer)
            Dim traceData(4) As Object
            traceData(0) = panel
            traceData(1) = Nothing
            traceData(2) = 3982
            traceData(3) = 2706
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            ' Closes outerPageContainer, which was opened by __BuildControl__control11.
            Dim literal As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6688
            traceData(3) = 22
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            ' The form wraps the script manager and all visible content; the literals around it in
            ' the page carry only the body and html tags.
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim leading As LiteralControl = __BuildControl__control10()
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(leading)
            ' The script manager is the first server control in the form and comes ahead of
            ' MainPanel, the AJAX panel that follows it.
            Dim scriptManager As Telerik.Web.UI.RadScriptManager = __BuildControlRadScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            Dim container As LiteralControl = __BuildControl__control11()
            parser.AddParsedSubObject(container)
            Dim panel As Telerik.Web.UI.RadAjaxPanel = __BuildControlMainPanel()
            parser.AddParsedSubObject(panel)
            Dim trailing As LiteralControl = __BuildControl__control15()
            parser.AddParsedSubObject(trailing)
            Dim traceData(4) As Object
            traceData(0) = form
            traceData(1) = Nothing
            traceData(2) = 3722
            traceData(3) = 2995
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 6717
            traceData(3) = 20
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As help_searchhelp_aspx)
            ' Set before any child is added, so view state for the whole page is always encrypted,
            ' whatever individual controls request.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' Runs before the first control is created, so any culture that an override sets is
            ' already in effect while the tree is built.
            InitializeCulture()
            Dim doctype As LiteralControl = __BuildControl__control2()
            Dim parser As IParserAccessor = __ctrl
            ' Each piece is added to the page itself in document order: doctype, opening html tag,
            ' head, opening body tag, form, then the closing body and html tags.
            parser.AddParsedSubObject(doctype)
            Dim htmlStart As LiteralControl = __BuildControl__control3()
            parser.AddParsedSubObject(htmlStart)
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            Dim bodyStart As LiteralControl = __BuildControl__control9()
            parser.AddParsedSubObject(bodyStart)
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            Dim htmlEnd As LiteralControl = __BuildControl__control16()
            parser.AddParsedSubObject(htmlEnd)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first, then the tree is built, the dependencies are registered
            ' and input validation is turned on.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Registers the shared list built during the first constructor call; every instance
            ' passes the same object.
            AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput turns on request validation, which runs when Form, QueryString or
            ' Cookies are next read and throws HttpRequestValidationException on input that looks
            ' like markup.
            Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant, so every instance of this page type reports the same hash.
            ' The framework uses this value when validating view state posted back to the page.
            Return -1594127162
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Adds nothing to the base implementation, which drives the whole page lifecycle,
            ' including FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
