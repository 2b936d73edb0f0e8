' Builds and renders the Dietary module's master layout on top of the Dietary_DietaryHome base.
' The layout has a head placeholder, then a form holding a script manager, an alert control,
' hidden state fields, hospital and module headings, a hidden top menu, an UpdatePanel with the
' outlet and doctor bar, an outlet picker, a toolbar and the main content placeholder. The
' constructor loads a shared string resource once, and FrameworkInitialize points the instance at
' it and builds the control tree, where each __Build method creates one control and adds its
' children in a fixed order. Three render methods then write static markup, resource slices and
' session values between those children, reaching each child by its position in Controls. The add
' order and the render indices must therefore stay in step.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Caching
Imports System.Web.SessionState
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Security
Imports System.Globalization

Namespace ASP
    
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
    Public Class dietary_dietaryhome_master
        Inherits Dietary_DietaryHome
        
        ''' <summary>
        ''' Template a content page supplies for the "head" placeholder. __BuildControlhead
        ''' overwrites this field from ContentTemplates whenever that dictionary exists, so a value
        ''' set only through Template_head survives only when ContentTemplates is Nothing.
        ''' </summary>
        Private __Template_head As System.Web.UI.ITemplate
        
        ''' <summary>
        ''' Template for the main content placeholder. It follows the same rule as the head
        ''' template: __BuildControlContentPlaceHolder1 replaces it with the ContentTemplates entry
        ''' "ContentPlaceHolder1" whenever ContentTemplates is not Nothing, and a missing entry
        ''' leaves it Nothing.
        ''' </summary>
        Private __Template_ContentPlaceHolder1 As System.Web.UI.ITemplate
        
        ''' <summary>
        ''' Shared by every instance in the application domain. It is False until the first
        ''' constructor has read the string resource, after which later instances skip the read and
        ''' reuse the cached object.
        ''' </summary>
        Private Shared __initialized As Boolean
        
        ''' <summary>
        ''' Holds what ReadStringResource returned on first construction. FrameworkInitialize hands
        ''' it to SetStringResourcePointer, and every offset and length passed to
        ''' WriteUTF8ResourceString in the three render methods indexes into this one resource.
        ''' </summary>
        Private Shared __stringResource As Object
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The base constructor runs first, so whatever setup Dietary_DietaryHome does in its
            ' own constructor is complete before the virtual path and placeholder names are set
            ' here.
            MyBase.New
            ' Gives the master its own app-relative location, which the framework uses when
            ' resolving "~/" paths for server controls that belong to this master rather than to
            ' the content page that uses it.
            Me.AppRelativeVirtualPath = "~/Dietary/DietaryHome.master"
            ' Only the first construction reads the resource. Every later instance finds
            ' __initialized True and goes straight to registering the placeholders, so the
            ' resource is read once per application domain.
            If Not Global.ASP.dietary_dietaryhome_master.__initialized Then
                Global.ASP.dietary_dietaryhome_master.__stringResource = Me.ReadStringResource
                Global.ASP.dietary_dietaryhome_master.__initialized = true
            End If
            ' Registers the two placeholder names a content page may fill. The builders further
            ' down look up their templates in ContentTemplates under the keys "head" and
            ' "ContentPlaceHolder1" and fall back to whitespace when none is found.
            Me.ContentPlaceHolders.Add("head")
            Me.ContentPlaceHolders.Add("contentplaceholder1")
        End Sub
        
        ''' <summary>
        ''' TemplateInstance.Single means the head template is instantiated once per page, which
        ''' lets controls inside it be reached as members. TemplateContainer declares MasterPage as
        ''' the naming container type used for binding expressions within the template.
        ''' </summary>
        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single),  _
         System.Web.UI.TemplateContainerAttribute(GetType(System.Web.UI.MasterPage))>  _
        Public Overridable Property Template_head() As System.Web.UI.ITemplate
            Get
                Return Me.__Template_head
            End Get
            Set
                Me.__Template_head = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same attributes as Template_head. The setter only stores the template, and the
        ''' placeholder builder may replace it from ContentTemplates before it is used.
        ''' </summary>
        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single),  _
         System.Web.UI.TemplateContainerAttribute(GetType(System.Web.UI.MasterPage))>  _
        Public Overridable Property Template_ContentPlaceHolder1() As System.Web.UI.ITemplate
            Get
                Return Me.__Template_ContentPlaceHolder1
            End Get
            Set
                Me.__Template_ContentPlaceHolder1 = value
            End Set
        End Property
        
        ''' <summary>
        ''' The code-behind wires its handlers with Handles, so the host must not also call them by
        ''' their names.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return false
            End Get
        End Property
        
        ''' <summary>
        ''' Creates the placeholder that a content page's "head" Content fills. When
        ''' ContentTemplates exists, the template is taken from it, and a missing key yields
        ''' Nothing. With a template, InstantiateInContentPlaceHolder builds the content page's
        ''' controls inside this placeholder. Without one, the placeholder holds only a whitespace
        ''' literal as default content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhead() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As System.Web.UI.WebControls.ContentPlaceHolder
            ctrl = New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.head = ctrl
            ctrl.ID = "head"
            ' When ContentTemplates is Nothing, __Template_head keeps whatever Template_head last
            ' set, so a template assigned through the property is used only in that case.
            If (Not (Me.ContentTemplates) Is Nothing) Then
                Me.__Template_head = CType(Me.ContentTemplates("head"),System.Web.UI.ITemplate)
            End If
            If (Not (Me.__Template_head) Is Nothing) Then
                Me.InstantiateInContentPlaceHolder(ctrl, Me.__Template_head)
            Else
                Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "    "))
            End If
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Built first among the form's children. An UpdatePanel needs a ScriptManager on the page
        ''' that comes before it in the control tree, and Updatepanel_Master1 is added later to this
        ''' same form, so moving this control after the panel would break the panel at run time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlScriptManager_Master1() As System.Web.UI.ScriptManager
            Dim ctrl As System.Web.UI.ScriptManager
            ctrl = New System.Web.UI.ScriptManager()
            Me.ScriptManager_Master1 = ctrl
            ctrl.ID = "ScriptManager_Master1"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Creates the Alerts user control. InitializeAsUserControl(Me.Page) runs before its ID and
        ''' properties are set, tying the control to the hosting page so its own initialization
        ''' proceeds with it. CurrentModule is then set to "DT" through the Alerts type rather than
        ''' the page-specific class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlalert1() As Global.ASP.uicomponents_alerts_ascx
            Dim ctrl As Global.ASP.uicomponents_alerts_ascx
            ctrl = New Global.ASP.uicomponents_alerts_ascx()
            Me.alert1 = ctrl
            CType(ctrl,System.Web.UI.UserControl).InitializeAsUserControl(Me.Page)
            ctrl.ID = "alert1"
            CType(ctrl,Alerts).CurrentModule = "DT"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' hdnIdleTime and hidHideHome are the only hidden fields in the form that start with Value
        ''' set to an empty string; the others leave Value unset. On postback the value the browser
        ''' posts replaces this starting value, so these fields can carry state from client script
        ''' back to the server.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnIdleTime() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnIdleTime = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIdleTime"
            ctrl.Value = ""
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhidHideHome() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidHideHome = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidHideHome"
            ctrl.Value = ""
            Return ctrl
        End Function
        
        ''' <summary>
        ''' hdnPageAutoRefresh has no starting value, so it posts back empty until client script or
        ''' server code writes into it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnPageAutoRefresh() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnPageAutoRefresh = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPageAutoRefresh"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' hdnDocCodeTemp, hdnOPIP and hdnNSCode below follow the same bare pattern: a hidden input
        ''' with an ID and no value. Their IDs are the only link to any script that reads them, so
        ''' renaming one changes what that script finds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnDocCodeTemp() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnDocCodeTemp = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDocCodeTemp"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnOPIP() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnOPIP = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnOPIP"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnNSCode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnNSCode = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnNSCode"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' An h1 server control with class HospName. Its body is a literal holding the default text
        ''' "Hospital Name" after a line break, which is what renders unless its content is changed
        ''' at run time. The ID lblHospital makes it reachable as a member from server code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblHospital() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("h1")
            Me.lblHospital = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "HospName")
            ctrl.ID = "lblHospital"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin: 0px; margin-top: 5px;")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                Hospital Name"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' An h2 for the address line. Visible is set True explicitly, which is also the default,
        ''' so setting it False at run time drops the whole element, default text included, from the
        ''' output. The style value holds a line break between its two rules, which CSS treats as
        ''' plain whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblHospitalAddress() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("h2")
            Me.lblHospitalAddress = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "HospAddress")
            ctrl.ID = "lblHospitalAddress"
            ctrl.Visible = true
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 10px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                margin-top: -6px;")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                Address, City, State. 38245385"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' An h1 with class ModuleName whose default content is a line break followed by the text
        ''' "DIETARY"; unlike lblHospital, its ID is assigned before its attributes, and the order
        ''' has no effect on the output.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblModuleTitle() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("h1")
            Me.lblModuleTitle = ctrl
            ctrl.ID = "lblModuleTitle"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "ModuleName")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin: 0px")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                DIETARY"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Top-menu items start hidden. With Visible False the li and the anchor inside it produce
        ''' no markup at all, so client script looking for the anchor id mnuDB finds nothing until
        ''' server code sets Visible True.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlliDB() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("li")
            Me.liDB = ctrl
            ctrl.ID = "liDB"
            ctrl.Visible = false
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""#"" id=""mnuDB"">Dashboard</a>"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Same pattern as liDB. The anchor is plain literal markup, not a server control, so its
        ''' id mnuApprovallist reaches the browser exactly as written, with no naming-container
        ''' prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlliAL() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("li")
            Me.liAL = ctrl
            ctrl.ID = "liAL"
            ctrl.Visible = false
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""#"" id=""mnuApprovallist"">Diet Approval</a>"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Hidden Out-Patients entry; its anchor keeps the id mnuOutPatient verbatim once the li is
        ''' made visible.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlliOpList() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("li")
            Me.liOpList = ctrl
            ctrl.ID = "liOpList"
            ctrl.Visible = false
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""#"" id=""mnuOutPatient"">Out-Patients</a>"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Hidden In-Patients entry; its anchor keeps the id mnuInPatients verbatim.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlliIPlist() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("li")
            Me.liIPlist = ctrl
            ctrl.ID = "liIPlist"
            ctrl.Visible = false
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""#"" id=""mnuInPatients"">In-Patients</a>"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Hidden Bed List entry; its anchor keeps the id mnuBedList verbatim. These five items
        ''' render in this order inside the top-menu ul.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlliBedList() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("li")
            Me.liBedList = ctrl
            ctrl.ID = "liBedList"
            ctrl.Visible = false
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""#"" id=""mnuBedList"">Bed List</a>"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Created inside the UpdatePanel's content template, so TemplateControl is set to this
        ''' master and the div is owned by the master even though a template builder creates it. Its
        ''' body is one literal with an img whose src "../img/..." is plain markup, so the browser
        ''' resolves that path against the requested page's URL, not the master's folder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControldivHomeMenu() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divHomeMenu = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divHomeMenu"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                    <img src=""../img/CommonMenuSeletorWhite.png"" style=""vertical-align: middle; height: 20px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        padding-right: 5px;"">Menu"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' An input of type button hidden with display: none. A button of this type does not submit
        ''' the form when clicked, so any effect of clicking it comes from script or event wiring
        ''' rather than from a plain form submit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlBtnChangeNS() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton
            ctrl = New System.Web.UI.HtmlControls.HtmlInputButton()
            Me.BtnChangeNS = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "BtnChangeNS"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")
            ctrl.Value = "Change NS"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Starts hidden with display: none and holds only whitespace, so it shows nothing until
        ''' script fills and reveals it. Its style value spans several lines, which CSS reads as
        ''' whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControldivNurseStationSel() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divNurseStationSel = ctrl
            ctrl.ID = "divNurseStationSel"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "LGShadow")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "left: 9px; border-left-width: 2px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        border-left-style: solid; border-left-color: #37A800; display: none; height: auto;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                    "))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Hidden companion field for divNurseStationSel; it starts empty and posts back whatever
        ''' script writes into it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnNurseStationSelClicked() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnNurseStationSelClicked = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnNurseStationSelClicked"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Clickable span that reads "Outlet" by default. Its onclick calls the client function
        ''' ChangeNSOutlet, so that function must be defined in the page's script. The title gives
        ''' the hover hint about changing the outlet.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllbloutletName() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.lbloutletName = ctrl
            ctrl.ID = "lbloutletName"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "DropDownPanel")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click here to change outLet")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "ChangeNSOutlet();")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Outlet"))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Span for the doctor's name with no child content, so it renders empty until its content
        ''' is set. Its multi-line style adds a top margin and bold weight.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblDocName() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.lblDocName = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "DropDownPanel")
            ctrl.ID = "lblDocName"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 10px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        margin-top: 3px; font-weight: bold;")
            Return ctrl
        End Function
        
        ''' <summary>
        ''' hdnDocSelAll, Hidden1 and hdnIpPageFirstTimeLoad are bare hidden inputs with no starting
        ''' value; they render at indices 5, 6 and 7 of DivNurseStation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnDocSelAll() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnDocSelAll = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDocSelAll"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlHidden1() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.Hidden1 = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnIpPageFirstTimeLoad() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnIpPageFirstTimeLoad = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIpPageFirstTimeLoad"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Unlike divNurseStationSel it has no display: none, so it is visible from the start,
        ''' marked by a red left border, and holds only whitespace until filled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControldivDocSel() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divDocSel = ctrl
            ctrl.ID = "divDocSel"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "LGShadow")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "left: 9px; border-left: 2px solid red;")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                    "))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' The ID is assigned before the type attribute here, unlike its neighbours; the order does
        ''' not change the rendered input.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnDocSelClicked() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnDocSelClicked = ctrl
            ctrl.ID = "hdnDocSelClicked"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Empty spans for the doctor's qualification, speciality and mobile; each is told apart
        ''' only by its CSS class and ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblDocQualification() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.lblDocQualification = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "DocEducation")
            ctrl.ID = "lblDocQualification"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblDocSpeciality() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.lblDocSpeciality = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "Speciality")
            ctrl.ID = "lblDocSpeciality"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControllblDocMobile() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.lblDocMobile = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "DocMobile")
            ctrl.ID = "lblDocMobile"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                    "))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Hidden button whose ServerClick event is registered as an AsyncPostBackTrigger of
        ''' Updatepanel_Master1. A server click on it therefore refreshes that panel through a
        ''' partial postback instead of a full page load. The trigger finds it by the string
        ''' "btnChangeDoctor", so renaming this ID means changing the trigger's ControlID too.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlbtnChangeDoctor() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton
            ctrl = New System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnChangeDoctor = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnChangeDoctor"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")
            ctrl.Value = "Change Doctor"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' hdnRefStatus, hdnDocCode, hdncode, hidoutCode and hdnNurseSelAll are bare hidden inputs.
        ''' They sit at indices 14 to 18 of DivNurseStation, and __RenderDivNurseStation writes
        ''' hdnRefStatus before the user block and the other four after it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnRefStatus() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnRefStatus = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRefStatus"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnDocCode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnDocCode = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDocCode"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdncode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdncode = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdncode"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhidoutCode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidoutCode = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidoutCode"
            Return ctrl
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlhdnNurseSelAll() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdnNurseSelAll = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnNurseSelAll"
            Return ctrl
        End Function
        
        ''' <summary>
        ''' A div carrying three classes with the default text "Menu area". It is the last child of
        ''' DivNurseStation, index 19, rendered after the server time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControldivReportMenuSelector() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divReportMenuSelector = ctrl
            ctrl.ID = "divReportMenuSelector"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "CommonMenuSelector LGBorder LGShadow ac-container")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "                        Menu area"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Adds twenty children in a fixed order and then installs __RenderDivNurseStation as the
        ''' render method. No literal controls sit between them, because the render method writes
        ''' all surrounding markup itself and fetches children by index. Index 0 is BtnChangeNS, 3
        ''' is lbloutletName, 13 is btnChangeDoctor and 19 is divReportMenuSelector. Inserting or
        ''' moving a child shifts every later index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlDivNurseStation() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.DivNurseStation = ctrl
            ' Set for the same reason as in divHomeMenu: this div is created by the UpdatePanel's
            ' template builder, and this makes the master its owning template control.
            ctrl.TemplateControl = Me
            ctrl.ID = "DivNurseStation"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(Me.__BuildControlBtnChangeNS)
            parser.AddParsedSubObject(Me.__BuildControldivNurseStationSel)
            parser.AddParsedSubObject(Me.__BuildControlhdnNurseStationSelClicked)
            parser.AddParsedSubObject(Me.__BuildControllbloutletName)
            parser.AddParsedSubObject(Me.__BuildControllblDocName)
            parser.AddParsedSubObject(Me.__BuildControlhdnDocSelAll)
            parser.AddParsedSubObject(Me.__BuildControlHidden1)
            parser.AddParsedSubObject(Me.__BuildControlhdnIpPageFirstTimeLoad)
            parser.AddParsedSubObject(Me.__BuildControldivDocSel)
            parser.AddParsedSubObject(Me.__BuildControlhdnDocSelClicked)
            parser.AddParsedSubObject(Me.__BuildControllblDocQualification)
            parser.AddParsedSubObject(Me.__BuildControllblDocSpeciality)
            parser.AddParsedSubObject(Me.__BuildControllblDocMobile)
            parser.AddParsedSubObject(Me.__BuildControlbtnChangeDoctor)
            parser.AddParsedSubObject(Me.__BuildControlhdnRefStatus)
            parser.AddParsedSubObject(Me.__BuildControlhdnDocCode)
            parser.AddParsedSubObject(Me.__BuildControlhdncode)
            parser.AddParsedSubObject(Me.__BuildControlhidoutCode)
            parser.AddParsedSubObject(Me.__BuildControlhdnNurseSelAll)
            parser.AddParsedSubObject(Me.__BuildControldivReportMenuSelector)
            ' With a render delegate set, the div still writes its own opening and closing tags.
            ' The delegate supplies everything between them, replacing the default rendering of
            ' the children in collection order.
            ctrl.SetRenderMethodDelegate(AddressOf Me.__RenderDivNurseStation)
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Writes the inner markup of DivNurseStation: each server child by position, static markup
        ''' such as the lblNurseStationName span and the Spacer spans, the signed-in user block, and
        ''' the server date and time. The static elements written here are not server controls, so
        ''' server code cannot find or change them.
        ''' </summary>
        Private Sub __RenderDivNurseStation(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(0).RenderControl(__w)
            ' lblNurseStationName is written as literal markup with display: none, so its id
            ' reaches the browser unchanged and only client script can reveal or fill it.
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <span id=""lblNurseStationName"" class=""DropDownPanel"" style=""margin-top: 3px; margin-left: 10px;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        display: none"">Nursing Station</span> <span class=""Spacer""></span>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            ' lbloutletName, index 3, is wrapped in two plain divs written here, the outer one
            ' with id lbloutletNameDiv floated left; the two closing div tags follow right after
            ' the span renders.
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <div style=""float: left;"" id=""lbloutletNameDiv"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <div style=""display: inline-block; margin-top: 3px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write("</div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <span class=""Spacer""></span>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write("<span class=""Spacer"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </span>")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write("<span"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        class=""Spacer""></span>")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <div id=""DivUserInfo"" style=""margin-top: 3px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            ' hdnRefStatus, index 14, is rendered inside DivUserInfo just before the resource
            ' slice that opens the user-name markup.
            parameterContainer.Controls(14).RenderControl(__w)
            ' WriteUTF8ResourceString copies one slice of the shared string resource, given by
            ' offset and length. The last argument marks whether the slice is ASCII only. The
            ' slices lie end to end: 0+66=66, 66+107=173, 173+83=256, and so on up to
            ' 6967+5934. Resizing one slice means moving every later offset.
            Me.WriteUTF8ResourceString(__w, 0, 66, true)
            ' Picks the display name: when Session("UserRealName") has any characters after
            ' trimming it is used, otherwise Session("UserName"). StrConv with ProperCase
            ' capitalises each word, so "WARD NURSE" prints as "Ward Nurse". IIf evaluates both
            ' branches before choosing, so both session entries are read on every render.
            __w.Write(Global.Microsoft.VisualBasic.Strings.StrConv(CType(Global.Microsoft.VisualBasic.Interaction.IIf((Me.Session("UserRealName").ToString.Trim.Length > 0),Me.Session("UserRealName"),Me.Session("UserName")),String), Global.Microsoft.VisualBasic.VbStrConv.ProperCase, 0))
            __w.Write("</span><br />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                <span class=""TextNormal"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    ")
            ' Session("Designation") is proper-cased the same way and written inside the
            ' TextNormal span.
            __w.Write(Global.Microsoft.VisualBasic.Strings.StrConv(CType(Me.Session("Designation"),String), Global.Microsoft.VisualBasic.VbStrConv.ProperCase, 0))
            Me.WriteUTF8ResourceString(__w, 66, 107, true)
            ' The same name expression is written a second time, after the slice at offset 66, so
            ' both places show the same text.
            __w.Write(Global.Microsoft.VisualBasic.Strings.StrConv(CType(Global.Microsoft.VisualBasic.Interaction.IIf((Me.Session("UserRealName").ToString.Trim.Length > 0),Me.Session("UserRealName"),Me.Session("UserName")),String), Global.Microsoft.VisualBasic.VbStrConv.ProperCase, 0))
            __w.Write("</span>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        ")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <div id=""DivServerTime"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <span id=""spnServerDate"" class=""ServerDate"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            ")
            ' The date uses the invariant culture, so the pattern prints a two-digit day, the full
            ' English weekday name, the abbreviated English month and a four-digit year, whatever
            ' the thread culture of the request is.
            __w.Write(Date.Today.ToString("dd dddd, MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
            __w.Write("</span>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <span id=""spnServerTime"" class=""ServerTime"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            ")
            ' A 12-hour clock with an invariant-culture AM or PM marker, so 13:05 prints as "01:05
            ' PM". Both the date and the time come from the server's clock at render time and stay
            ' fixed in the page until the panel or page renders again.
            __w.Write(System.DateTime.Now.ToString("hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 173, 83, true)
            ' divReportMenuSelector, index 19, follows the resource slice at offset 173 and is the
            ' last child written inside DivNurseStation.
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
        End Sub
        
        ''' <summary>
        ''' Body of Updatepanel_Master1's content template. CompiledTemplateBuilder calls it with
        ''' the panel's content container when the panel instantiates its template, so divHomeMenu
        ''' and DivNurseStation are created then and not while form1 is built. The whitespace
        ''' literals around them only shape the output's line layout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "))
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivHomeMenu
            parser.AddParsedSubObject(__ctrl1)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "))
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlDivNurseStation
            parser.AddParsedSubObject(__ctrl2)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            "))
        End Sub
        
        ''' <summary>
        ''' The trigger names btnChangeDoctor by its ID string and listens for its ServerClick
        ''' event, the server-side click event of an HTML input button. The string is matched at run
        ''' time, so it must equal the ID given in __BuildControlbtnChangeDoctor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control4() As System.Web.UI.AsyncPostBackTrigger
            Dim __ctrl As System.Web.UI.AsyncPostBackTrigger
            __ctrl = New System.Web.UI.AsyncPostBackTrigger()
            __ctrl.ControlID = "btnChangeDoctor"
            __ctrl.EventName = "ServerClick"
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Fills the panel's Triggers collection with the single async trigger; no other control is
        ''' registered to refresh the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
            Dim __ctrl1 As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control4
            __ctrl.Add(__ctrl1)
        End Sub
        
        ''' <summary>
        ''' The panel's content comes from __BuildControl__control2 through a
        ''' CompiledTemplateBuilder, so the home menu and outlet/doctor bar inside it are refreshed
        ''' together on partial postbacks. The trigger is added after the ID is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlUpdatepanel_Master1() As System.Web.UI.UpdatePanel
            Dim ctrl As System.Web.UI.UpdatePanel
            ctrl = New System.Web.UI.UpdatePanel()
            Me.Updatepanel_Master1 = ctrl
            ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control2)
            ctrl.ID = "Updatepanel_Master1"
            __BuildControl__control3(ctrl.Triggers)
            Return ctrl
        End Function
        
        ''' <summary>
        ''' A section element with class ac-container and only whitespace inside. It renders at
        ''' index 17, right after the UpdatePanel in the dashboard area.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlmenuContainer() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("section")
            Me.menuContainer = ctrl
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "ac-container")
            ctrl.ID = "menuContainer"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & ControlChars.Tab & ControlChars.Tab))
            Return ctrl
        End Function
        
        ''' <summary>
        ''' The drop-down's first item, with text "--Select--" and value "0". A DropDownList with
        ''' items always has one selected, so if nothing else is chosen the posted value is "0"
        ''' rather than an empty string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
            Dim __ctrl As System.Web.UI.WebControls.ListItem
            __ctrl = New System.Web.UI.WebControls.ListItem()
            __ctrl.Value = "0"
            __ctrl.Text = "--Select--"
            Return __ctrl
        End Function
        
        ''' <summary>
        ''' Adds the placeholder item to the list's Items, so the list holds exactly one entry after
        ''' building.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim __ctrl1 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6
            __ctrl.Add(__ctrl1)
        End Sub
        
        ''' <summary>
        ''' ApplyStyleSheetSkin(Me.Page) runs right after construction and before any other
        ''' property, so the page's stylesheet theme supplies defaults first and the attributes set
        ''' here are applied on top. The class chooseCombo and the full-width style go into the
        ''' attribute bag, and the only item is the "--Select--" placeholder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlDdlOutLet() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As System.Web.UI.WebControls.DropDownList
            ctrl = New System.Web.UI.WebControls.DropDownList()
            Me.DdlOutLet = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DdlOutLet"
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "chooseCombo")
            CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 100%;")
            __BuildControl__control5(ctrl.Items)
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Creates the toolbar user control. As with alert1, InitializeAsUserControl(Me.Page) runs
        ''' before the ID is set. Autohide and ShowCaption are then set True through the
        ''' UIComponents_ToolBar type.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlToolBar1() As Global.ASP.uicomponents_toolbar_ascx
            Dim ctrl As Global.ASP.uicomponents_toolbar_ascx
            ctrl = New Global.ASP.uicomponents_toolbar_ascx()
            Me.ToolBar1 = ctrl
            CType(ctrl,System.Web.UI.UserControl).InitializeAsUserControl(Me.Page)
            ctrl.ID = "ToolBar1"
            CType(ctrl,UIComponents_ToolBar).Autohide = true
            CType(ctrl,UIComponents_ToolBar).ShowCaption = true
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Main content placeholder, built like head. Its template comes from the ContentTemplates
        ''' key "ContentPlaceHolder1" when that dictionary exists, and with no template it holds
        ''' only whitespace. It is the last child of form1, index 20.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlContentPlaceHolder1() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As System.Web.UI.WebControls.ContentPlaceHolder
            ctrl = New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.ContentPlaceHolder1 = ctrl
            ctrl.ID = "ContentPlaceHolder1"
            If (Not (Me.ContentTemplates) Is Nothing) Then
                Me.__Template_ContentPlaceHolder1 = CType(Me.ContentTemplates("ContentPlaceHolder1"),System.Web.UI.ITemplate)
            End If
            If (Not (Me.__Template_ContentPlaceHolder1) Is Nothing) Then
                Me.InstantiateInContentPlaceHolder(ctrl, Me.__Template_ContentPlaceHolder1)
            Else
                Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""& _ 
                        ControlChars.CrLf & "    "))
            End If
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Adds twenty-one children and installs __Renderform1, which reads them by position. Index
        ''' 0 is ScriptManager_Master1 and 1 is alert1, 2 to 7 are the hidden fields from
        ''' hdnIdleTime to hdnNSCode, and 8 to 10 are the hospital and module headings. Then come 11
        ''' to 15 for the five menu items, 16 Updatepanel_Master1, 17 menuContainer, 18 DdlOutLet,
        ''' 19 ToolBar1 and 20 ContentPlaceHolder1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim ctrl As System.Web.UI.HtmlControls.HtmlForm
            ctrl = New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim __ctrl As System.Web.UI.ScriptManager = Me.__BuildControlScriptManager_Master1
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(__ctrl)
            parser.AddParsedSubObject(Me.__BuildControlalert1)
            parser.AddParsedSubObject(Me.__BuildControlhdnIdleTime)
            parser.AddParsedSubObject(Me.__BuildControlhidHideHome)
            parser.AddParsedSubObject(Me.__BuildControlhdnPageAutoRefresh)
            parser.AddParsedSubObject(Me.__BuildControlhdnDocCodeTemp)
            parser.AddParsedSubObject(Me.__BuildControlhdnOPIP)
            parser.AddParsedSubObject(Me.__BuildControlhdnNSCode)
            parser.AddParsedSubObject(Me.__BuildControllblHospital)
            parser.AddParsedSubObject(Me.__BuildControllblHospitalAddress)
            parser.AddParsedSubObject(Me.__BuildControllblModuleTitle)
            parser.AddParsedSubObject(Me.__BuildControlliDB)
            parser.AddParsedSubObject(Me.__BuildControlliAL)
            parser.AddParsedSubObject(Me.__BuildControlliOpList)
            parser.AddParsedSubObject(Me.__BuildControlliIPlist)
            parser.AddParsedSubObject(Me.__BuildControlliBedList)
            Dim __ctrl1 As System.Web.UI.UpdatePanel = Me.__BuildControlUpdatepanel_Master1
            parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlmenuContainer
            parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.WebControls.DropDownList = Me.__BuildControlDdlOutLet
            parser.AddParsedSubObject(__ctrl3)
            parser.AddParsedSubObject(Me.__BuildControlToolBar1)
            Dim __ctrl4 As System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlContentPlaceHolder1
            parser.AddParsedSubObject(__ctrl4)
            ctrl.SetRenderMethodDelegate(AddressOf Me.__Renderform1)
            Return ctrl
        End Function
        
        ''' <summary>
        ''' Lays out the form body. In order it writes the script manager and alert, a resource
        ''' slice, the hidden fields, the product logo, the hospital headings and the top-menu ul.
        ''' Then come the dashboard area with the UpdatePanel and menu container, a hidden outlet
        ''' dialog holding DdlOutLet, the toolbar, the content placeholder, the footer and an empty
        ''' hidden shortcuts div.
        ''' </summary>
        Private Sub __Renderform1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
            parameterContainer.Controls(1).RenderControl(__w)
            ' The resource slice at offset 256 sits between alert1 and hdnIdleTime; the slice at
            ' 408 later sits between the UpdatePanel and menuContainer.
            Me.WriteUTF8ResourceString(__w, 256, 152, true)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <div id=""DivProductLogo"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <img src=""../Img/")
            ' The logo file name from AssemblyInfo.GetProductLogo is written straight into the img
            ' src after "../Img/", so the browser resolves it relative to the page's URL.
            __w.Write(AssemblyInfo.GetProductLogo)
            __w.Write(""" id=""imgProdLogo"" style=""height: 57px; padding: 3px 8px;"""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                border=""0"" />"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <div id=""DivHospitalInfo"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            ")
            parameterContainer.Controls(10).RenderControl(__w)
            ' The five li children, indices 11 to 15, are written inside a plain ul in DivTopMenu.
            ' Any of them still hidden at render time produces no markup, so the list can render
            ' empty.
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <div id=""DivTopMenu"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <ul>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </ul>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <div id=""DivDashBoardInfo"" class=""LGShadow"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        ")
            parameterContainer.Controls(16).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 408, 109, true)
            parameterContainer.Controls(17).RenderControl(__w)
            ' DdlOutLet, index 18, is rendered inside NursingStationSelect, a div titled "Select
            ' Outlet" and hidden with display: none, so the picker is seen only once client script
            ' shows that div.
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <div id=""NursingStationSelect"" title=""Select Outlet"" style=""display: none"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <table width=""100%"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <td width=""100%"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    ")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <div id=""FooterDiv"" class='")
            ' The footer div's class attribute is the value of AssemblyInfo.GetLicenseType, placed
            ' between single quotes. The footer note from GetApplicationFooterNote follows inside
            ' a p element.
            __w.Write(AssemblyInfo.GetLicenseType)
            __w.Write("'>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <p>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"          ")
            __w.Write(AssemblyInfo.GetApplicationFooterNote)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </p>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <div id=""divShorcuts"" style=""display: none"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
        End Sub
        
        ''' <summary>
        ''' Builds the master's top level, with the head placeholder at index 0 and form1 at index
        ''' 1, then sets __Render__control1 as the master's render method. Those two positions are
        ''' the ones __Render__control1 reads.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub __BuildControlTree(ByVal __ctrl As dietary_dietaryhome_master)
            Dim __ctrl1 As System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlhead
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1
            parser.AddParsedSubObject(__ctrl2)
            __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
        End Sub
        
        ''' <summary>
        ''' Writes the whole document. It opens with a resource slice whose last argument is False,
        ''' so that slice is not marked ASCII-only. Script follows, embedding Session("OutletCode")
        ''' many times, then the head placeholder, then body id FullPage wrapping form1, and the
        ''' closing tags. Any head markup from a content page therefore lands after all of the
        ''' master's own head script.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 517, 3636, false)
            ' Session("OutletCode") is written through HtmlTextWriter.Write(Object), which writes
            ' nothing for Nothing. The text after it closes a quoted script string and tests its
            ' length, so with no outlet code the test is on '' and is false, and the val() call on
            ' DdlOutLet inside that block does not run.
            __w.Write(Me.Session("OutletCode"))
            __w.Write("'.length != 0) {"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                $('#DdlOutLet').val('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 4153, 265, true)
            __w.Write(Me.Session("OutletCode"))
            ' From here the value appears in pairs. The first copy ends a quoted string followed
            ' by "';", and the second starts the quoted operand of an if test, with a resource
            ' slice carrying the rest of each test.
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                if ('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 4418, 304, true)
            __w.Write(Me.Session("OutletCode"))
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                if ('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 4722, 506, true)
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 5228, 396, true)
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 5624, 362, true)
            __w.Write(Me.Session("OutletCode"))
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                if ('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 5986, 304, true)
            __w.Write(Me.Session("OutletCode"))
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                if ('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 6290, 410, true)
            __w.Write(Me.Session("OutletCode"))
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            if ('")
            __w.Write(Me.Session("OutletCode"))
            Me.WriteUTF8ResourceString(__w, 6700, 267, true)
            __w.Write(Me.Session("OutletCode"))
            __w.Write("';"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            if ('")
            __w.Write(Me.Session("OutletCode"))
            ' The last and longest slice, 5934 characters from offset 6967, runs straight into the
            ' head placeholder, so no content-page head markup appears before it.
            Me.WriteUTF8ResourceString(__w, 6967, 5934, true)
            parameterContainer.Controls(0).RenderControl(__w)
            ' The closing head tag and the body tag are written here, between the two children.
            ' That is why head must stay at index 0 and form1 at index 1 in __BuildControlTree.
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</head>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<body id='FullPage'>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</body>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</html>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        End Sub
        
        ''' <summary>
        ''' Runs after the constructor, so __stringResource is already loaded.
        ''' SetStringResourcePointer has to run before any render method calls
        ''' WriteUTF8ResourceString, and __BuildControlTree(Me) then builds the full tree with the
        ''' master itself as the root.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize
            Me.SetStringResourcePointer(Global.ASP.dietary_dietaryhome_master.__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
