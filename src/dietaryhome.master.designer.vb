Option Strict On
Option Explicit On


Partial Public Class Dietary_DietaryHome

    '''<summary>
    '''head control.
    '''</summary>
    Protected WithEvents head As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''ScriptManager_Master1 control.
    '''</summary>
    Protected WithEvents ScriptManager_Master1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''alert1 control.
    '''</summary>
    Protected WithEvents alert1 As Global.ASP.uicomponents_alerts_ascx

    '''<summary>
    '''hdnIdleTime control.
    '''</summary>
    Protected WithEvents hdnIdleTime As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidHideHome control.
    '''</summary>
    Protected WithEvents hidHideHome As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnPageAutoRefresh control.
    '''</summary>
    Protected WithEvents hdnPageAutoRefresh As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnDocCodeTemp control.
    '''</summary>
    Protected WithEvents hdnDocCodeTemp As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnOPIP control.
    '''</summary>
    Protected WithEvents hdnOPIP As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnNSCode control.
    '''</summary>
    Protected WithEvents hdnNSCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblHospital control.
    '''</summary>
    Protected WithEvents lblHospital As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblHospitalAddress control.
    '''</summary>
    Protected WithEvents lblHospitalAddress As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblModuleTitle control.
    '''</summary>
    Protected WithEvents lblModuleTitle As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''liDB control.
    '''</summary>
    Protected WithEvents liDB As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''liAL control.
    '''</summary>
    Protected WithEvents liAL As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''liOpList control.
    '''</summary>
    Protected WithEvents liOpList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''liIPlist control.
    '''</summary>
    Protected WithEvents liIPlist As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''liBedList control.
    '''</summary>
    Protected WithEvents liBedList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divHomeMenu control.
    '''</summary>
    Protected WithEvents divHomeMenu As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''BtnChangeNS control.
    '''</summary>
    Protected WithEvents BtnChangeNS As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''divNurseStationSel control.
    '''</summary>
    Protected WithEvents divNurseStationSel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnNurseStationSelClicked control.
    '''</summary>
    Protected WithEvents hdnNurseStationSelClicked As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lbloutletName control.
    '''</summary>
    Protected WithEvents lbloutletName As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblDocName control.
    '''</summary>
    Protected WithEvents lblDocName As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnDocSelAll control.
    '''</summary>
    Protected WithEvents hdnDocSelAll As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Hidden1 control.
    '''</summary>
    Protected WithEvents Hidden1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnIpPageFirstTimeLoad control.
    '''</summary>
    Protected WithEvents hdnIpPageFirstTimeLoad As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''divDocSel control.
    '''</summary>
    Protected WithEvents divDocSel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnDocSelClicked control.
    '''</summary>
    Protected WithEvents hdnDocSelClicked As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblDocQualification control.
    '''</summary>
    Protected WithEvents lblDocQualification As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblDocSpeciality control.
    '''</summary>
    Protected WithEvents lblDocSpeciality As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblDocMobile control.
    '''</summary>
    Protected WithEvents lblDocMobile As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnChangeDoctor control.
    '''</summary>
    Protected WithEvents btnChangeDoctor As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''hdnRefStatus control.
    '''</summary>
    Protected WithEvents hdnRefStatus As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnDocCode control.
    '''</summary>
    Protected WithEvents hdnDocCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdncode control.
    '''</summary>
    Protected WithEvents hdncode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidoutCode control.
    '''</summary>
    Protected WithEvents hidoutCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnNurseSelAll control.
    '''</summary>
    Protected WithEvents hdnNurseSelAll As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''divReportMenuSelector control.
    '''</summary>
    Protected WithEvents divReportMenuSelector As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivNurseStation control.
    '''</summary>
    Protected WithEvents DivNurseStation As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Updatepanel_Master1 control.
    '''</summary>
    Protected WithEvents Updatepanel_Master1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''menuContainer control.
    '''</summary>
    Protected WithEvents menuContainer As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DdlOutLet control.
    '''</summary>
    Protected WithEvents DdlOutLet As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ToolBar1 control.
    '''</summary>
    Protected WithEvents ToolBar1 As Global.ASP.uicomponents_toolbar_ascx

    '''<summary>
    '''ContentPlaceHolder1 control.
    '''</summary>
    Protected WithEvents ContentPlaceHolder1 As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
