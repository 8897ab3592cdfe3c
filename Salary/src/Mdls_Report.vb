Imports System.Data.SqlClient

Module Mdls_Report
    Public Name_tmp_G_Report_Tamas As String

    ''' <summary>
    ''' Returns False, showing no report, when Mdl_User_Report or the header fill fails; otherwise
    ''' returns True only after the report window has closed.
    ''' </summary>
    Public Function Mdl_Reprot_Load(ByVal Meform As Windows.Forms.Form, ByVal Rpt_Dataset As DataSet, ByVal Rpt_Name As String, ByVal Report_Caption As String, Optional ByVal Print_Filter_String As String = "") As Boolean
        Dim Adapter As New SqlDataAdapter
        If Not Mdl_User_Report() Then
            Return False
        End If
        ' Adds header columns (caption, user code with current time, MeDate, filter text) beside
        ' each E_Company row; single quotes are doubled so caption and filter stay inside their
        ' SQL literals, e.g. O'Neil becomes O''Neil.
        If Not E_Data.Fill_Adapter(Meform, Adapter, Rpt_Dataset, "Select '" & Replace(Report_Caption, "'", "''") & "'  as [عنوان], '" & z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], Name_Comp as [نام شركت] ,Sub_Comp as [توضيحات شركت],ADD_Comp as [آدرس شركت], '" & Replace(Print_Filter_String, "'", "''") & "' as [فيلترها], Pic_Comp as [آرم شرکت] From E_Company ", "تنظيمات") Then
            Return False
        End If

        Mdl_Wait(Meform)
        Dim FRM_Report As New frm_ST_Report
        ' The caller's dataset, now also holding the header table, is what the report form
        ' renders.
        FRM_Report.Rpt_Dataset = Rpt_Dataset
        FRM_Report.Rpt_Name = Rpt_Name
        FRM_Report.Text = Report_Caption
        MDL_User_Log(ZS_User_Log.User_Report, Nothing, Meform.Text)
        ' ShowDialog blocks, so Dispose and Mdl_Wait_Remove run only after the user closes the
        ' report.
        FRM_Report.ShowDialog()
        FRM_Report.Dispose()
        Mdl_Wait_Remove(Meform)
        Return True
    End Function
    Public Sub MDL_Chart_Load(ByVal Meform As Windows.Forms.Form, ByVal Chart_SQL_String As String, ByVal is_Price As Boolean, ByVal Titr As String)

    End Sub
End Module
