<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The tests' own rows: each test empties the tables and writes what it needs.</summary>
Public Module Db

    Private ReadOnly Tables() As String = {"hospital", "multihospital", "module", "menugroup", "menu", "usermenu", "userright", "speciality",
        "doctor", "userdoctor", "doctorsettings", "outlet", "nursestation", "doctornursestation", "dietaryparameter"}

    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Call New ClassDbFunctions().GetDataTable(sql, values)
    End Sub

    Public Sub Insert(ByVal table As String, ByVal ParamArray values() As Object)
        Exec("INSERT INTO " & table & " VALUES (" & String.Join(", ", Enumerable.Range(0, values.Length).Select(Function(i) "@p" & i)) & ")", values)
    End Sub

    ''' <summary>Empties every table, then writes a hospital, the module and user U1's default doctor D1.</summary>
    Public Sub Reset(Optional ByVal withHospital As Boolean = True)
        Exec("TRUNCATE " & String.Join(", ", Tables))
        If withHospital Then Insert("hospital", "CITY HOSPITAL", "12 Main Rd", Nothing, "  ", "Springfield", False, 0)
        Insert("module", "DT", "Dietary Services")
        Insert("speciality", "S1", "GENERAL MEDICINE")
        Insert("doctor", "D1", "Dr.", "JOHN SMITH", "MBBS", "99999", "S1")
        Insert("doctor", "D2", "Dr.", "ANNA LEE", "MD", "88888", "S1")
        Insert("userdoctor", "U1", "H1", "D1", "O")
    End Sub

    ''' <summary>A menu row: id, name, url, group, type, sub-type, report code, unique id, tool button.</summary>
    Public Sub AddMenu(ByVal id As Integer, ByVal name As String, ByVal url As String, ByVal group As Integer, ByVal type As String, ByVal subType As String,
                       ByVal reportCode As Object, ByVal uniqueId As String, Optional ByVal toolButton As String = "N", Optional ByVal moduleCode As String = "DT")
        Exec("INSERT INTO menugroup VALUES (@p0, @p1, @p0) ON CONFLICT DO NOTHING", group, "GROUP " & group)
        Insert("menu", id, name, url, group, moduleCode, type, subType, id, reportCode, uniqueId, toolButton)
    End Sub

End Module
