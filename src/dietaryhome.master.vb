Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web
Imports System.Web.UI
Imports System.IO
Imports System.Text


''' <summary>
''' Master page for the dietary module: it shows hospital and doctor details in the header, builds
''' the top and left menus and the outlet list, and renders the doctor and nursing-station pickers.
''' Hidden fields carry the client's choices, such as selected codes, first-load flags and popup
''' styles, from one postback to the next.
''' </summary>
Public Class Dietary_DietaryHome
    Inherits System.Web.UI.MasterPage
    ''' <summary>
    ''' Shared helper used for the session check, error logging and script registration in every
    ''' method below.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Runs on every request: the posted outlet code is copied into session before anything else,
    ''' so an outlet chosen on the client survives postbacks. The menus, labels and pickers are
    ''' built only on the first load; later postbacks rely on control state or on
    ''' btnChangeDoctor_ServerClick.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If hidoutCode.Value <> "" Then
            Session("Outletcode") = hidoutCode.Value
        End If

        If Not Page.IsPostBack Then
            ' A False result means LoadTopMenu hit an exception, and the page then shows an error
            ' to the user.
            If Not LoadTopMenu() Then RunScript("ShowError('Error','Failed to Load Top Menu.');")
            LoadOutLets()
            _genFun.CheckSession()
            ' These flags must be set before FillHospitalInfo, which reads them to pre-check
            ' "select all" and, in IP mode, to mark every doctor active on the first render.
            hdnNurseSelAll.Value = True
            hdnIpPageFirstTimeLoad.Value = True
            FillHospitalInfo()

            If Not LoadLeftReportMenu() Then RunScript("ShowError('Error','Failed to Load Report Menu.');")
            ' LoadNS runs after FillHospitalInfo. When it finds stations it replaces the
            ' outlet-grouped nursing-station list with a flat, fully checked table, so the first
            ' render always shows that table.
            LoadNS()
            ' These are reset after FillHospitalInfo has already read them, so they only affect
            ' the next rebuild, for example from btnChangeDoctor.
            hdnDocSelClicked.Value = ""
            hdnDocSelAll.Value = True
            hdnNurseStationSelClicked.Value = ""

            ' Seeds the hidden doctor code from the session default so that later postbacks post a
            ' code. FillHospitalInfo has already made the same fallback for this render.
            If hdnDocCode.Value.Trim.Length = 0 Then
                hdnDocCode.Value = Session("DoCode")
            End If

        End If

    End Sub
    ''' <summary>
    ''' Binds the outlets returned for fixed filters to DdlOutLet. A single outlet is selected and
    ''' stored in session. Otherwise a "--Select--" item with value "0" is added. Failures are
    ''' logged and reported to the user, and the page carries on.
    ''' </summary>
    Private Sub LoadOutLets()
        Try
            Dim objDiaryBll As New DiataryBLL
            Dim dtOutlets As New DataTable
            dtOutlets = objDiaryBll.GetOutlets("", "D", "DT")
            DdlOutLet.DataSource = dtOutlets
            DdlOutLet.DataTextField = "OUC_DESC"
            DdlOutLet.DataValueField = "OU_Code"
            DdlOutLet.DataBind()
            ' For example, one outlet row gives one preselected item, while three rows give four
            ' items with the placeholder first. The insert follows DataBind because binding
            ' rebuilds the item list.
            If dtOutlets.Rows.Count = 1 Then
                DdlOutLet.SelectedValue = dtOutlets.Rows(0)("OU_Code")
                Session("OutletCode") = dtOutlets.Rows(0)("OU_Code")
            Else
                DdlOutLet.Items.Insert(0, New System.Web.UI.WebControls.ListItem("--Select--", "0"))
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, , "")
            RunScript("ShowError('Error','LoadOutLets');")
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Fills the header labels (hospital, address, module title, doctor) and then writes the doctor
    ''' picker into divDocSel and the nursing-station picker into divNurseStationSel. It takes the
    ''' current selections from hidden fields. An exception at any step is logged, a generic error
    ''' is shown and the remaining steps are skipped.
    ''' </summary>
    Private Sub FillHospitalInfo()
        Try
            Dim objDoc As New DoctorBLL
            Dim objDocDto As New DoctorDto
            Dim hoBll As New HospitalBLL
            Dim hoDto As New HospitalDto
            Dim MultiHoBll As New MultiHospitalBLL

            Dim cri As New Criteria
            Dim dt As DataTable
            ' Takes the first hospital record for empty criteria; its login-validity interval
            ' becomes the ping interval of alert1.
            hoDto = hoBll.Retrieve(cri)(0)
            alert1.PingInterval = hoDto.UserLoginValidityIntervel
            Dim doccode As String
            ' A standalone hospital takes its address from the hospital record. A central hospital
            ' reads the multi-hospital row that matches the session's HoCode instead.
            If hoDto.CentralHospital = False Then
                lblHospital.InnerText = hoDto.HospitalName


                ' Blank lines are skipped and ", " is added only between non-empty parts. For
                ' example, "12 Main St", "", "Town", "" becomes "12 Main St, Town".
                Dim Hoaddress As String = ""
                If hoDto.HospitalAddress1.Trim.Length > 0 Then Hoaddress = hoDto.HospitalAddress1.Trim
                If hoDto.HospitalAddress2.Trim.Length > 0 Then
                    If Hoaddress.Length > 0 Then
                        Hoaddress = Hoaddress & ", " & hoDto.HospitalAddress2.Trim
                    Else
                        Hoaddress = hoDto.HospitalAddress2.Trim
                    End If
                End If
                If hoDto.HospitalAddress3.Trim.Length > 0 Then
                    If Hoaddress.Length > 0 Then
                        Hoaddress = Hoaddress & ", " & hoDto.HospitalAddress3.Trim
                    Else
                        Hoaddress = hoDto.HospitalAddress3.Trim
                    End If
                End If
                If hoDto.HospitalAddress4.Trim.Length > 0 Then
                    If Hoaddress.Length > 0 Then
                        Hoaddress = Hoaddress & ", " & hoDto.HospitalAddress4.Trim
                    Else
                        Hoaddress = hoDto.HospitalAddress4.Trim
                    End If
                End If

                lblHospitalAddress.InnerText = Hoaddress
            Else
                cri.Clear()
                cri.Add("MH_Code", "=", Session("HoCode").ToString)
                dt = MultiHoBll.RetrieveAsDt(cri)

                If Not IsNothing(dt) Then
                    If dt.Rows.Count > 0 Then
                        lblHospital.InnerText = dt.Rows(0)("MultiHospitalName")
                        ' Here only DBNull parts are skipped, so empty strings still add a
                        ' separator. For example, "A", "B", "" gives "A, B, ", which the trim
                        ' below turns into "A, B".
                        Dim Hoaddress As String = ""
                        If Not IsDBNull(dt.Rows(0)("MultiAddress1")) Then Hoaddress = dt.Rows(0)("MultiAddress1")
                        If Not IsDBNull(dt.Rows(0)("MultiAddress2")) Then
                            If Hoaddress.Length > 0 Then
                                Hoaddress = Hoaddress & ", " & dt.Rows(0)("MultiAddress2")
                            Else
                                Hoaddress = dt.Rows(0)("MultiAddress2")
                            End If
                        End If
                        If Not IsDBNull(dt.Rows(0)("MultiAddress3")) Then
                            If Hoaddress.Length > 0 Then
                                Hoaddress = Hoaddress & ", " & dt.Rows(0)("MultiAddress3")
                            Else
                                Hoaddress = dt.Rows(0)("MultiAddress3")
                            End If
                        End If
                        If Not IsDBNull(dt.Rows(0)("MultiAddress4")) Then
                            If Hoaddress.Length > 0 Then
                                Hoaddress = Hoaddress & ", " & dt.Rows(0)("MultiAddress4")
                            Else
                                Hoaddress = dt.Rows(0)("MultiAddress4")
                            End If
                        End If

                        Dim chars() As Char = {","c}
                        ' Trim removes the trailing space and TrimEnd removes trailing commas
                        ' only. A separator left at the start or in the middle stays.
                        lblHospitalAddress.InnerText = Hoaddress.Trim.TrimEnd(chars)

                    End If
                End If

            End If


            Dim objmenu As New MenuBLL
            Dim dtmod As DataTable

            ' The title is shown only when the module query returns a row with a non-null name;
            ' otherwise the label keeps its markup text.
            dtmod = objmenu.GetModuleName("DT")


            If dtmod.Rows.Count > 0 Then
                If Not IsDBNull(dtmod.Rows(0)("MODL_NAME")) Then
                    lblModuleTitle.InnerText = dtmod.Rows(0)("MODL_NAME")
                End If

            End If


            ' A doctor code posted in the hidden field wins and becomes the session default;
            ' otherwise the session default is used.
            doccode = hdnDocCode.Value
            Dim objsetbll As New SettingsBLL

            If doccode.Trim.Length > 0 Then
                Session("DoCode") = doccode.Trim
            Else
                doccode = Session("DoCode")
            End If


            ' In IP mode, hdnDocCodeTemp holds the client's doctor selection and is matched with
            ' "like". More than one match shows a generic label, exactly one shows full details,
            ' and none shows "No Doctors Selected".
            If hdnOPIP.Value = "Ip" Then
                If Len(hdnDocCodeTemp.Value) > 0 Then
                    cri.Clear()
                    cri.Add("DoCode", "like", hdnDocCodeTemp.Value)
                    Dim ipdocs As DtoList(Of DoctorDto) = objDoc.Retrieve(cri)
                    If ipdocs.Count > 1 Then
                        lblDocName.InnerText = "Selected Doctor"
                        lblDocQualification.InnerText = ""
                        lblDocMobile.InnerText = ""
                        lblDocSpeciality.InnerText = ""
                    ElseIf ipdocs.Count = 1 Then
                        objDocDto = ipdocs(0)
                        lblDocName.InnerText = objDocDto.Salutation & " " & StrConv(objDocDto.DocName, VbStrConv.ProperCase)
                        lblDocQualification.InnerText = objDocDto.DocQualification
                        lblDocMobile.InnerText = objDocDto.DocMobile
                        lblDocSpeciality.InnerText = StrConv(objDocDto.Speciality, VbStrConv.ProperCase)
                    Else
                        lblDocName.InnerText = "No Doctors Selected"
                        lblDocQualification.InnerText = ""
                        lblDocMobile.InnerText = ""
                        lblDocSpeciality.InnerText = ""
                    End If

                Else
                    lblDocName.InnerText = "No Doctors Selected"
                    lblDocQualification.InnerText = ""
                    lblDocMobile.InnerText = ""
                    lblDocSpeciality.InnerText = ""

                End If

            Else
                ' In OP mode a single doctor is looked up by exact code. A null record shows
                ' "All", and an empty code shows a prompt to set a default doctor.
                If Len(doccode) > 0 Then
                    cri.Clear()
                    cri.Add("DoCode", "=", doccode)
                    objDocDto = objDoc.Retrieve(cri)(0)
                    If Not objDocDto Is Nothing Then
                        lblDocName.InnerText = objDocDto.Salutation & " " & StrConv(objDocDto.DocName, VbStrConv.ProperCase)
                        lblDocQualification.InnerText = objDocDto.DocQualification
                        lblDocMobile.InnerText = objDocDto.DocMobile
                        lblDocSpeciality.InnerText = StrConv(objDocDto.Speciality, VbStrConv.ProperCase)

                        ' The name is also pushed to #lblDocName through client script.
                        ' JavaScriptStringEncode keeps quotes in the name from breaking the
                        ' JavaScript string literal.
                        RunScript("$('#lblDocName').text('" & HttpUtility.JavaScriptStringEncode(objDocDto.Salutation & " " & StrConv(objDocDto.DocName, VbStrConv.ProperCase)) & "');")
                    Else
                        lblDocName.InnerText = "All"
                        lblDocQualification.InnerText = ""
                        lblDocMobile.InnerText = ""
                        lblDocSpeciality.InnerText = ""
                    End If

                    ' Stores whatever text the label ended with, including "All".
                    Session("DocName") = lblDocName.InnerText
                Else
                    lblDocName.InnerText = "Default Doctor is not set for this user. Go to settings menu to set it."

                End If
            End If


            Dim docsetHtml As String
            Dim docstrSelected As String
            Dim ChkdocstrSelected As String
            docsetHtml = ""
            docstrSelected = ""
            ChkdocstrSelected = ""


            ' Fetches the doctors marked for this user and hospital, passing "I" in IP mode and
            ' "O" otherwise.
            dt = objsetbll.GetMarkedDoctors(Session("UserCode"), Session("hoCode"), IIf(hdnOPIP.Value = "Ip", "I", "O"))



            If hdnOPIP.Value = "Ip" Then


                If dt.Rows.Count > 0 Then

                    ' Rows with a null UserOpIp count for both modes. If no rows qualify, both
                    ' code fields are set to "X", and that value then flows into the selection
                    ' block below and into the nursing-station lookup.
                    If dt.Select("UserOpIp='I' or UserOpIp is null").Count > 0 Then
                        dt = dt.Select("UserOpIp='I'  or UserOpIp is null").CopyToDataTable
                    Else
                        dt.Clear()
                        lblDocName.InnerText = "No Doctors Set  for this user"
                        lblDocQualification.InnerText = ""
                        lblDocMobile.InnerText = ""
                        lblDocSpeciality.InnerText = ""
                        hdnDocCodeTemp.Value = "X"
                        hdnDocCode.Value = "X"


                    End If

                Else
                    lblDocName.InnerText = "No Doctors Set  for this user"
                    lblDocQualification.InnerText = ""
                    lblDocMobile.InnerText = ""
                    lblDocSpeciality.InnerText = ""
                    hdnDocCodeTemp.Value = "X"
                    hdnDocCode.Value = "X"
                End If


                ' This block runs after the header logic above and overwrites the doctor labels
                ' for the current selection.
                If hdnDocCodeTemp.Value <> "" Then

                    ' The selection is a comma list. With more than one code, the name becomes
                    ' generic and the speciality comes from the session's default doctor; with one
                    ' code, that doctor's full details are shown.
                    Dim docarray() As String = hdnDocCodeTemp.Value.Split(",")

                    If docarray.Length > 1 Then
                        lblDocName.InnerText = "Selected Doctor's"
                        lblDocQualification.InnerText = ""
                        lblDocMobile.InnerText = ""

                        cri.Clear()
                        cri.Add("DoCode", "=", Session("DoCode"))
                        lblDocSpeciality.InnerText = StrConv(objDoc.Retrieve(cri)(0).Speciality, VbStrConv.ProperCase)
                    Else
                        cri.Clear()
                        cri.Add("DoCode", "=", hdnDocCodeTemp.Value)
                        objDocDto = objDoc.Retrieve(cri)(0)
                        If Not objDocDto Is Nothing Then
                            lblDocName.InnerText = objDocDto.Salutation & " " & StrConv(objDocDto.DocName, VbStrConv.ProperCase)
                            lblDocQualification.InnerText = objDocDto.DocQualification
                            lblDocMobile.InnerText = objDocDto.DocMobile
                            lblDocSpeciality.InnerText = StrConv(objDocDto.Speciality, VbStrConv.ProperCase)
                        End If

                    End If

                End If

                ' The picker is built only when more than one doctor qualifies; with one or none,
                ' divDocSel is emptied.
                If dt.Rows.Count > 1 Then

                    docsetHtml = "<div style='background-color: rgb(100, 93, 93);'><span id='SpanDoc' class='DocSelTitle' style='margin-left: 0px;margin-top: 0px;width: 100%;box-sizing: border-box;cursor:pointer'>Select Doctor<img id='btnDocChkDrAll' class='NewButton' style='width: 10px;height: 10px;float: right;margin-top: 1px;margin-right: 10%;display:none'  title='Select All' src='../img/Confirm.png'/>"
                    ' The hidden value is the string "True" or "False", which VB converts to
                    ' Boolean here.
                    If hdnDocSelAll.Value Then
                        docsetHtml += "<input type='checkbox' id='ChkDrAll' title='Select All' style='float: right;margin-right: 19px;top: 3px;display:none' checked='ckecked'/>"
                    Else
                        docsetHtml += "<input type='checkbox' id='ChkDrAll' title='Select All' style='float: right;margin-right: 19px;top: 3px;display:none' />"
                    End If

                    docsetHtml += "</span> <img id='imgDocClose' src='../Img/whiteclose.png' title='Close' class='BoxClose'></div><ul>"

                    ' Doctors are listed sorted by DOC_NAME.
                    For Each row As DataRow In dt.Select("", "DOC_NAME")

                        ' With a posted list, a row is active if its DO_CODE equals any entry; for
                        ' example, "D1,D3" marks D1 and D3 but not D2. With no list, every row is
                        ' active only on the first IP load and none on later loads.
                        Dim doccodelist() As String = hdnDocCodeTemp.Value.Split(",")

                        If hdnDocCodeTemp.Value <> "" Then
                            docstrSelected = ""
                            ChkdocstrSelected = ""
                            For dcs As Integer = 0 To doccodelist.Length - 1

                                If row("DO_CODE") = doccodelist(dcs) Then
                                    docstrSelected = " class='Active' "
                                    ChkdocstrSelected = " checked='checked' "
                                End If
                            Next
                        Else
                            If hdnOPIP.Value = "Ip" And hdnIpPageFirstTimeLoad.Value Then
                                docstrSelected = " class='Active' "
                                ChkdocstrSelected = " checked='checked' "

                            Else
                                docstrSelected = ""
                                ChkdocstrSelected = ""
                            End If
                        End If

                        ' The data-docode and data-docname attributes carry the doctor's code and
                        ' name to the client script. The visible name is HTML-encoded and the
                        ' data-docname value is attribute-encoded.
                        docsetHtml += "<li data-docode=" & row("DO_CODE") & " data-docname='" & HttpUtility.HtmlAttributeEncode(StrConv(Trim(row("DOC_NAME")), VbStrConv.ProperCase)) & "'><a href='#' " & docstrSelected & " >" & HttpUtility.HtmlEncode(row("DocSalutAlias") & " " & StrConv(Trim(row("DOC_NAME")), VbStrConv.ProperCase)) & "<input type='checkbox' " & ChkdocstrSelected & " " & docstrSelected & " style='float: right;margin-right: 19px;top: 3px;border-style: none;display:none'/></a></li>"
                    Next
                    ' Cleared after the loop so the "all active" default applies once; the hidden
                    ' field keeps the False value on later postbacks.
                    If hdnIpPageFirstTimeLoad.Value Then hdnIpPageFirstTimeLoad.Value = False
                    docsetHtml += "</ul>"
                    docsetHtml += "<input type='button' class='NewButton' id='btnDrOk' value='Ok' runat='server' style='width: 55px;margin-left: 101px;margin-top: 2px;display:none'/>"
                    docsetHtml += "<input type='button' class='NewButton' id='btnDrClose' value='Cancel' runat='server' style='width: 55px;margin-left: 4px;display:none' />"
                    divDocSel.InnerHtml = docsetHtml
                    ' The client posts the popup's last inline style (position, visibility). It is
                    ' reapplied once and then cleared, so the next rebuild falls back to the
                    ' hidden default style.
                    If Not String.IsNullOrEmpty(hdnDocSelClicked.Value) Then

                        divDocSel.Attributes.Add("style", hdnDocSelClicked.Value)
                        hdnDocSelClicked.Value = ""
                    Else
                        divDocSel.Attributes.Add("style", "left: 142px;border-left-width: 2px;border-left-style: solid;border-left-color: red;top: 88px;display: none;")
                    End If
                Else
                    divDocSel.InnerHtml = ""

                End If
            Else
                ' If no OP rows qualify, the method returns early, and the nursing-station picker
                ' and the final client call are skipped.
                If dt.Select("UserOpIp = 'O' or UserOpIp is null ").Count > 0 Then

                    dt = dt.Select("UserOpIp = 'O' or UserOpIp is null ").CopyToDataTable
                Else
                    dt.Clear()
                    Return
                End If


                If dt.Rows.Count > 1 Then

                    docsetHtml = "<span class='DocSelTitle' style='margin-left: 0px;margin-top: 0px;width: 100%;box-sizing: border-box;'>Change Doctor</span> <img id='imgDocClose' src='../Img/whiteclose.png' title='Close' class='BoxClose'><ul>"

                    For Each row As DataRow In dt.Select("", "DOC_NAME")
                        ' The OP picker is single-select: only the current doctor's row is marked
                        ' active, and the rows have no checkboxes.
                        If row("DO_CODE") = doccode Then
                            docstrSelected = " class='Active' "
                        Else
                            docstrSelected = ""
                        End If

                        docsetHtml += "<li data-docode=" & row("DO_CODE") & "><a href='#' " & docstrSelected & " >" & HttpUtility.HtmlEncode(row("DocSalutAlias") & " " & StrConv(Trim(row("DOC_NAME")), VbStrConv.ProperCase)) & "</a></li>"
                    Next
                    docsetHtml += "</ul>"
                    divDocSel.InnerHtml = docsetHtml
                Else

                    divDocSel.InnerHtml = ""
                End If

            End If
            ' Resets the builders so the nursing-station markup starts fresh.
            docsetHtml = ""
            docstrSelected = ""
            ChkdocstrSelected = ""
            dt.Clear()

            Dim objns As New NurseStationBLL

            ' Stations are fetched for the selected doctors when a selection exists, or for the
            ' single doctor code otherwise; either value may be "X".
            If hdnDocCodeTemp.Value <> "" Then
                dt = objns.GetDrwiseNurseStations(hdnDocCodeTemp.Value)
            Else
                dt = objns.GetDrwiseNurseStations(hdnDocCode.Value)
            End If

            Dim dtns As New DataTable
            Dim docsetting As New DoctorSettingsDto
            ' The settings of the session's default doctor decide, through NsListSelect, whether
            ' every outlet is preselected.
            docsetting = objsetbll.GetDoctorSettings(Session("DoCode"))

            dtns.Columns.Add("OutletName")
            dtns.Columns.Add("OutletNSCodeList")
            dtns.Columns.Add("OutletOrder")

            ' Groups stations by outlet: for each distinct outlet, the NS_CODE values of its rows
            ' are joined with commas and the trailing comma is dropped. For example, rows (O1,N1),
            ' (O1,N2), (O2,N5) give O1 "N1,N2" and O2 "N5".
            For Each dr As DataRow In dt.DefaultView.ToTable(True, "outletcode", "OutletDesc", "OutletSortOrder").Rows
                Dim drns As DataRow = dtns.NewRow
                Dim outlettext As String = "999"
                Dim nscodelist As String = ""
                For orw As Integer = 0 To dt.Rows.Count - 1
                    If dr("outletcode").ToString = dt.Rows(orw)("outletcode") Then

                        nscodelist = nscodelist & dt.Rows(orw)("NS_CODE") & ","
                    End If
                Next

                nscodelist = nscodelist.Substring(0, nscodelist.Length - 1)
                drns("OutletName") = dr("OutletDesc")
                drns("OutletOrder") = dr("OutletSortOrder")
                drns("OutletNSCodeList") = nscodelist
                dtns.Rows.Add(drns)
            Next

            If dtns.Rows.Count > 0 Then

                docsetHtml = "<ul><div style='background-color: rgb(100, 93, 93); width: 105%;'><span id='SpanNurse' class='DocSelTitle' style='width:90%;cursor:pointer'>Select Nursing Station<img id='btnNurseChkAll' class='NewButton' style='width: 10px;height: 10px;float: right;margin-top: 1px;margin-right: 10%;display:none'  title='Select All' src='../img/Confirm.png'/>"
                ' The posted string is converted to Boolean, as with the doctor "select all" box.
                If hdnNurseSelAll.Value Then
                    docsetHtml += "<input type='checkbox' id='ChkAll' title='Select All' runat='server' style='float: right;margin-right: 19px;top: 3px;display:none' checked='checked'/>"
                Else
                    docsetHtml += "<input type='checkbox' id='ChkAll' title='Select All' runat='server' style='float: right;margin-right: 19px;top: 3px;display:none'/>"
                End If

                docsetHtml += "</span> <img id='imgNurseClose' src='../Img/whiteclose.png' title='Close' class='BoxClose' style=''></div>"
                ' Outlets are rendered in insertion order, each as one item standing for all of
                ' its stations.
                For Each row As DataRow In dtns.Select
                    ' With posted codes, an outlet is active if any posted code is in its list;
                    ' for example, "N2" activates O1 above. Otherwise the doctor setting decides.
                    If hdnNSCode.Value <> "" Then
                        Dim nscodeList() As String = hdnNSCode.Value.Split(",")
                        docstrSelected = ""
                        ChkdocstrSelected = ""
                        For ns As Integer = 0 To nscodeList.Length - 1
                            If Array.IndexOf(row("OutletNSCodeList").ToString.Split(","), nscodeList(ns)) > -1 Then
                                docstrSelected = " class='Active' "
                                ChkdocstrSelected = " checked='checked' "
                            End If

                        Next
                    Else
                        If docsetting.NsListSelect Then
                            docstrSelected = " class='Active' "
                            ChkdocstrSelected = " checked='checked' "
                        End If

                    End If

                    ' data-Nscode carries the outlet's comma list of station codes to the client.
                    docsetHtml += "<li data-Nscode=" & row("OutletNSCodeList") & "><a href='#' " & docstrSelected & " >" & StrConv(Trim(row("OutletName")), VbStrConv.ProperCase) & "<input type='checkbox' " & ChkdocstrSelected & " " & docstrSelected & " style='float: right;margin-right: 19px;top: 3px;border-style: none;display:none'/></a></li>"
                Next

                docsetHtml += "</ul>"
                docsetHtml += "<input type='button' class='NewButton' id='btnNurseOk' value='Ok' runat='server' style='width: 55px;margin-left: 95px;margin-top: 2px;display:none'/>"
                docsetHtml += "<input type='button' class='NewButton' id='btnNurseClose' value='Cancel' runat='server' style='width: 55px;margin-left: 4px;display:none' />"

                divNurseStationSel.InnerHtml = docsetHtml
                ' When the setting does not preselect outlets, the code becomes "X". On the next
                ' rebuild the posted-code branch runs and "X" matches no outlet unless the client
                ' has changed it.
                If Not docsetting.NsListSelect Then hdnNSCode.Value = "X"
                ' Same one-time style restore as the doctor picker; the default here simply hides
                ' the popup.
                If Not String.IsNullOrEmpty(hdnNurseStationSelClicked.Value) Then

                    divNurseStationSel.Attributes.Add("style", hdnNurseStationSelClicked.Value)
                    hdnNurseStationSelClicked.Value = ""
                Else
                    divNurseStationSel.Attributes.Add("style", "display: none;")
                End If

            Else
                ' With no stations, the picker is emptied and hidden once the DOM is ready.
                divNurseStationSel.InnerHtml = ""
                RunScript("$('#divNurseStationSel').hide();", True)

            End If


            ' Runs a client function after both pickers exist. It is registered through the helper
            ' rather than the local RunScript.
            _genFun.RunScript(Me, "SelectBoxCheckForIfAllIpDocSelected();")

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, , "")

            RunScript("ShowError('Error','Failed to Load FillHospitalInfo.');")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Builds the left accordion menu of report items, plus toolbar buttons for flagged items, from
    ''' the user's menu rows. A group opens whenever MenuGroupId changes, so the rows are expected
    ''' to arrive ordered by group; a group that appears again later gets a second block. It returns
    ''' False only on an exception.
    ''' </summary>
    Private Function LoadLeftReportMenu() As Boolean
        Dim objMenu As New MenuBLL
        Dim objdiary As New DiataryBLL
        Dim dt As New DataTable
        Try
            Dim sbAccordianMenuItem As New StringBuilder
            Dim sUrl As String = ""
            Dim strUnq As String = ""
            Dim strBillLinkPastry As String = "N"
            Dim ltbtn As New List(Of ToolBarButton)

            ' When the pastry link parameter is "Y", the DTBILL menu entry is left out below.
            Dim pastryparams As DataTable = objdiary.LoadParameters

            If pastryparams.Rows.Count > 0 Then

                If Not IsDBNull(pastryparams.Rows(0)("DPC_DIETARYLINK_PASTRY")) Then
                    strBillLinkPastry = pastryparams.Rows(0)("DPC_DIETARYLINK_PASTRY")
                End If

            End If


            dt = objMenu.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "DT", "R", "MM")
            If dt.Rows.Count > 0 Then
                sbAccordianMenuItem.AppendLine("<div class='MenuToolDiv'>")
                sbAccordianMenuItem.AppendLine("<img src='../img/CommonMenuSeletorWhite.png' style='vertical-align: middle; height: 20px;padding: 5px;'> Menu")
                sbAccordianMenuItem.AppendLine("</div>")
            End If
            ' gid starts at 0, meaning no group is open yet; a previous group is closed only when
            ' gid is above zero.
            Dim gid As Integer
            For Each dr As DataRow In dt.Select
                strUnq = IIf(IsDBNull(dr("CMENU_UNIQUEID")), "", dr("CMENU_UNIQUEID"))
                If strUnq = "DTBILL" And strBillLinkPastry = "Y" Then
                    Continue For
                End If
                If gid <> dr("MenuGroupId") Then
                    If gid > 0 Then
                        sbAccordianMenuItem.AppendLine("</article>")
                        sbAccordianMenuItem.AppendLine("</div>")
                    End If
                    sbAccordianMenuItem.AppendLine("<div class='divMenuGroup'>")
                    ' The radio inputs share one name, so only one group's radio can be checked at
                    ' a time.
                    sbAccordianMenuItem.AppendLine("<input id='ac-" & dr("MenuGroupId") & "' name='accordion' type='radio' />")
                    sbAccordianMenuItem.AppendLine("<label class='GroupTitle' for='ac-" & dr("MenuGroupId") & "'>" & dr("MenuGroup") & "</label>")
                    sbAccordianMenuItem.AppendLine("<article class='ac-medium'>")
                End If

                ' Ends the URL with "&" or "?" so that parameters can be appended. For example,
                ' MenuUrl "Rep.aspx" with MenuId 5, ReportCode 0, group 2, Module "DT" and hoCode
                ' "H1" gives "Rep.aspx?Nsubmenuid=5&Submenuid=2&Module=DT&CModule=DT&HoCode=H1".
                sUrl = dr("MenuUrl")
                If dr("MenuUrl").ToString.IndexOf("?") > -1 Then
                    sUrl = dr("MenuUrl") & "&"
                Else
                    sUrl = dr("MenuUrl") & "?"
                End If
                ' The URL always contains "?" at this point. The "exturl" test uses > 0, so a
                ' match at position 0 is not treated as external. Placeholders are filled from the
                ' request query and from session.
                If sUrl.IndexOf("?") > -1 AndAlso sUrl.ToLower.IndexOf("exturl") > 0 Then
                    sUrl = sUrl.Replace("@admitdate", Request("AdmitDate"))
                    sUrl = sUrl.Replace("@pt_no", Request("pt_no"))
                    sUrl = sUrl.Replace("@docode", Request("DoCode"))
                    sUrl = sUrl.Replace("@ipno", Request("IpNo"))
                    sUrl = sUrl.Replace("@usercode", Session("UserCode"))
                    sUrl = sUrl.Replace("@username", Session("UserName"))
                End If
                If dr("MenuUrl").ToString.Contains("DynReportForm") Then
                    sUrl &= "DirPage=Dynamic&"
                End If
                sUrl &= "Nsubmenuid=" & dr("MenuId")
                ' A report code is added only when it is positive.
                If dr("ReportCode") > 0 Then sUrl &= "&Code=" & dr("ReportCode")

                sUrl &= "&Submenuid=" & dr("MenuGroupId")
                sUrl &= "&Module=" & dr("Module")
                sUrl &= "&CModule=" & dr("Module")
                sUrl &= "&HoCode=" & Session("hoCode")


                ' The URL is attribute-encoded into data-url, and external links get the ExtUrl
                ' class so the client can tell them apart.
                sbAccordianMenuItem.AppendLine("<div id='" & dr("MenuId") & "' data-url='" & HttpUtility.HtmlAttributeEncode(sUrl) & "' class='SMenu " & IIf((sUrl.ToLower.IndexOf("exturl") > 0), "ExtUrl", "") & "'>" & dr("MenuName") & "</div>")
                ' Rows flagged "Y" also become toolbar buttons with the same URL, caption and id.
                If dr("WMC_TOOLBUTTON") = "Y" Then
                    Dim btn As New ToolBarButton
                    btn.ButtonCaption = dr("MenuName")
                    btn.ButtonUrl = sUrl
                    btn.ButtonId = dr("MenuId")
                    btn.ButtonTooltip = dr("MenuName")
                    ltbtn.Add(btn)
                End If
                gid = dr("MenuGroupId")

            Next
            ' Closes the last group opened in the loop.
            If gid > 0 Then
                sbAccordianMenuItem.AppendLine("</article>")
                sbAccordianMenuItem.AppendLine("</div>")
            End If
            If dt.Rows.Count > 0 Then
                menuContainer.InnerHtml = sbAccordianMenuItem.ToString
            Else
                menuContainer.InnerHtml = "<div style='margin-top:10px;padding-left:10px;font-size:12px;'>There is no menu available for you. You have no rights !<div>"
            End If
            ' The toolbar list is assigned even when empty, which clears any buttons.
            ToolBar1.ToolButtonList = ltbtn


            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, , "")

            Return False
        End Try
    End Function
    ''' <summary>
    ''' With addScriptTag set, the script is wrapped in a jQuery ready handler so it runs after the
    ''' DOM loads. The key joins a timestamp in seconds with a random number so that several scripts
    ''' in one request do not share a key, since a repeated key would drop the later script.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Returns the verify-button rights string for the session user and hospital, using fixed
    ''' module codes, unchanged from MRDBLL.
    ''' </summary>
    Private Function CheckVerifyRights() As String
        Dim objmrd As New MRDBLL
        Dim VerifyBtnRights As String
        VerifyBtnRights = objmrd.CheckVerifyRights(Session("HoCode"), Session("UserCode"), "MD", "MRDVF")
        Return VerifyBtnRights
    End Function

    ''' <summary>
    ''' Replaces divNurseStationSel with a flat table of all nursing stations, every row active and
    ''' checked. When no stations are returned, the existing content is left as it is.
    ''' </summary>
    Private Sub LoadNS()
        Dim objdiary As New DiataryBLL
        Dim dtns As DataTable
        Dim cnt As Integer
        dtns = New DataTable
        Dim html As String = ""
        Try

            dtns = objdiary.LoadNS

            If dtns.Rows.Count > 0 Then


                html = "<div style='background-color: rgb(100, 93, 93);width: 200px;'><span id='SpanNurse' class='DocSelTitle' style='width:90%;cursor:pointer'>Select Nursing Station<input type='checkbox' id='ChkAll' checked style='float: right;margin-top: 1px;margin-right: 10%;display:none;'  title='Select All' />"

                html = html & "</span> <img id='imgNurseClose' src='../Img/whiteclose.png' title='Close' class='BoxClose' style='right:14px;'></div>"
                html = html & "<div id='divtable' style='overflow: auto;width:100%;max-height: 300px;'><table id='PDCTable'  style='width:100%; cursor:pointer;' cellpadding='5'>"

                For cnt = 0 To dtns.Rows.Count - 1
                    html = html & "<tr>"
                    ' A null description shows as empty text. The station code sits on a hidden
                    ' cell's data-nscode for the client script.
                    html = html & "<td  class='Active' style='border: 1px solid rgb(193, 193, 193);border-left: none; border-top: none;border-right: none;'> " & StrConv(IIf(IsDBNull(dtns.Rows(cnt)("NSC_DESC")), "", dtns.Rows(cnt)("NSC_DESC")), VbStrConv.ProperCase) & "</td>"
                    html = html & "<td data-nscode=" & IIf(Not IsDBNull(dtns.Rows(cnt)("NS_CODE")), dtns.Rows(cnt)("NS_CODE"), "") & " style='display:none;'><input type='checkbox' id='chk' checked /></td>"
                    html = html & "</tr>"
                Next
                html = html & "</table></div>"
                html = html & "<input type='button' class='NewButton' id='btnOk' value='Ok' runat='server' style='width: 55px;margin-left: 101px;margin-top: 2px;display:none'/>"
                divNurseStationSel.InnerHtml = html
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, , "")
            RunScript("ShowError('Error','Failed to Load NS list.');")
        End Try

    End Sub


    ''' <summary>
    ''' Reads the user's top-level menu rows and reveals the matching navigation items by unique id;
    ''' unknown ids are ignored. With no rows, a rights message is shown and the nursing-station
    ''' controls are hidden. It returns False only on an exception.
    ''' </summary>
    Private Function LoadTopMenu() As Boolean
        Dim objmenu As New MenuBLL
        Dim dt As New DataTable
        Try

            dt = objmenu.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "DT", "S", "")

            If dt.Rows.Count > 0 Then


                For Each dr As DataRow In dt.Select
                    If dr("CMENU_UNIQUEID") = "OPLIST" Then
                        liOpList.Visible = True
                    ElseIf dr("CMENU_UNIQUEID") = "DB" Then
                        liDB.Visible = True
                    ElseIf dr("CMENU_UNIQUEID") = "IPLIST" Then
                        liIPlist.Visible = True
                    ElseIf dr("CMENU_UNIQUEID") = "BEDSTATUS" Then
                        liBedList.Visible = True
                    ElseIf dr("CMENU_UNIQUEID") = "APLIST" Then
                        liAL.Visible = True
                    End If
                Next

            Else
                RunScript("$('#DivRights').show();$('#lblNurseStationName,#btnNurseStationSel').hide();", True)
            End If
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, , "")

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the header and pickers from the posted hidden fields, then stores the posted doctor
    ''' code in session. It finally restores the outlet dropdown from the session value that
    ''' Page_Load set from the hidden outlet field earlier in this request.
    ''' </summary>
    Protected Sub btnChangeDoctor_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeDoctor.ServerClick
        FillHospitalInfo()
        If hdnDocCode.Value.Trim.Length > 0 Then
            Session("DoCode") = hdnDocCode.Value
        End If

        Dim outletCodeSearch As String = Session("OutletCode")
        DdlOutLet.SelectedValue = outletCodeSearch
        lbloutletName.InnerText = DdlOutLet.SelectedItem.Text

    End Sub

End Class
