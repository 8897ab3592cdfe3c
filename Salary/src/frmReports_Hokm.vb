' Builds filter criteria for a people/post report, turns them into a SQL query, and shows the
' result in a preview window. The constructor fills the lookup combo boxes and defaults the end of
' each date range. The report button then builds a query string from the filters and creates a
' temporary database view from it. It opens frm_Prv on that view as a modal dialog, and afterwards
' disposes the preview and passes the view name to Del_Filde.
Imports RALVELIN.Error
Imports RALVELIN.BaseClass
Imports System.Windows.Forms

Public Class frmReports_Hokm


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim MyBasInf As New clsBaseinfo
        Dim DT As New DataTable

        ' Each combo is bound to the DataTable that GetDomBaseInfo returns for its domain number.
        ' cboNezamType alone uses the Code column as its value instead of ID.
        DT = MyBasInf.GetDomBaseInfo(20, "  ID,TITLE")
        cboTypeHokm.Initialize(DT, "ID", "TITLE", True)

        DT = MyBasInf.GetDomBaseInfo(19, "  ID,TITLE")
        cboPost.Initialize(DT, "ID", "TITLE", True)

        DT = MyBasInf.GetDomBaseInfo(14, "  Code,TITLE")
        cboNezamType.Initialize(DT, "Code", "TITLE", True)

        DT = MyBasInf.GetDomBaseInfo(33, "  ID,TITLE")
        cboTypeInsurance.Initialize(DT, "ID", "TITLE", True)

        DT = MyBasInf.GetDomBaseInfo(41, "  ID,TITLE")
        cboPersonelStatus.Initialize(DT, "ID", "TITLE", True)

        DT = MyBasInf.GetDomBaseInfo(34, "  ID,TITLE")
        cboJobGroup.Initialize(DT, "ID", "TITLE", True)
        ' Only the upper bound of each date range gets MeDate. The lower bounds keep whatever the
        ' designer set.
        Z_Date_Start2.z_Text = MeDate
        datIssueDate2.z_Text = MeDate
        datExecutDate2.z_Text = MeDate

    End Sub
    Private Sub CmdRportSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRportSelect.Click
        Dim MyRpt As New clsReports
 
        Try
            Dim List_Groh As String = Mdls_Zaldelor.Get_List_Groh(Me, Val(Z_Groh1.ID))

            Dim Strquery As String = "Select PEOPLE.*,BI_POST.TITLE Post_Title,dbo.Get_S_Groh(HozeKhedmat) AS HozeKhedmat_Title,BI_TypeHokm.TITLE  as TypeHokm_TITLE "

            ' Maps Status_H 1, 2 and 3 to display titles. Any other value, including NULL mapped
            ' to 0, yields a NULL title.
            Strquery &= ",case when  ISNULL(PEOPLE.Status_H ,0)=1 then 'پیش نویس'" & _
                                   "when ISNULL(PEOPLE.Status_H ,0)=2 then 'قطعی شده' " & _
                                   "when  ISNULL(PEOPLE.Status_H ,0)=3 then 'اصلاح شده'" & _
                                   vbTab & "END as STATUS_H_TITLE "
            Strquery &= " from PEOPLE inner Join POST On PEOPLE.ID = POST.PEO_ID "
            Strquery &= " Inner join PEOPLE_PROP ON PEOPLE_PROP.PEO_ID =PEOPLE.ID "
            Strquery &= " Inner join BaseInfo BI_POST ON POST.PST_TITLE =BI_POST.ID   "
            Strquery &= " Inner join BaseInfo BI_TypeHokm ON PEOPLE.Type_Hokm =BI_TypeHokm.ID"
            Strquery &= " Where Status_H > 0 "
            ' Doubling single quotes keeps the date text inside its SQL literal. BETWEEN compares
            ' the text inclusively at both ends.
            Strquery &= " AND PEOPLE.ISSUE_DATE between '" & Replace(datIssueDate1.z_Text, "'", "''") & "' and '" & Replace(datIssueDate2.z_Text, "'", "''") & "'"
            Strquery &= " AND PEOPLE.EXECUTE_DATE between '" & Replace(datExecutDate1.z_Text, "'", "''") & "' and '" & Replace(datExecutDate2.z_Text, "'", "''") & "'"
            Strquery &= " AND PEOPLE.StartWork between '" & Replace(Z_Date_Start1.z_Text, "'", "''") & "' and '" & Replace(Z_Date_Start2.z_Text, "'", "''") & "'"

            ' A combo value of 0 or less adds no condition, so that filter is left open.
            If cboPersonelStatus.SelectedValue > 0 Then Strquery &= " AND PEOPLE.PersActive =" & cboPersonelStatus.SelectedValue
            If Val(Z_Groh1.ID) <> 0 Then Strquery &= " AND POST.HozeKhedmat in (" & Mdls_Zaldelor.Get_List_Groh(Me, Val(Z_Groh1.ID)) & ")"
            ' The ID text goes through ToIdList, so only parsed integers reach the IN list. Any
            ' bad entry throws, and the outer Catch reports it.
            If Val(Z_SH1.z_ID) <> 0 Then Strquery &= " AND PEOPLE.EMP in (" & ToIdList(Z_SH1.z_ID) & ")"
            If Z_WorkShobe.z_ID > 0 Then Strquery &= " AND PEOPLE.WorkShopCODE =" & Z_WorkShobe.z_ID
            If cboTypeHokm.SelectedValue > 0 Then Strquery &= " AND PEOPLE.Type_Hokm =" & cboTypeHokm.SelectedValue
            If cboPost.SelectedValue > 0 Then Strquery &= " AND POST.PST_TITLE =" & cboPost.SelectedValue
            If cboNezamType.SelectedValue > 0 Then Strquery &= " AND PEOPLE.EMPLOYEE_NEZAM =" & cboNezamType.SelectedValue
            If cboJobGroup.SelectedValue > 0 Then Strquery &= " AND POST.JobGroup =" & cboJobGroup.SelectedValue
            ' Index 0 keeps only status 1, any other selected index keeps 1, 2 and 3, and no
            ' selection adds nothing.
            If cboHokmBGN.SelectedIndex > -1 Then Strquery &= " AND Status_H in( " & IIf(cboHokmBGN.SelectedIndex = 0, "1", "1,2,3") & ")"

            If chBoxEnd.Checked = True Then Strquery &= " AND PEOPLE.ID in(Select ID From vwPEO_PST_Last)"

            Dim View_Name As String = Mdls_Zaldelor.Get_TMP_Name("HR_", False)
            ' If the view cannot be created, the method returns before the preview opens, so there
            ' is nothing to clean up.
            If Not Mdl_DB_Sql_Command(Me, "Create View " & View_Name & " AS " & Strquery, True) Then Exit Sub
            Dim MyPrv As frm_Prv = Nothing
            ' The Finally block disposes the preview and sends the view name to Del_Filde even if
            ' the preview throws.
            Try
                MyPrv = New frm_Prv(frm_Prv.Zen_Noe_Prv.zn_Hokm, Me.Text, View_Name)
                MyPrv.ShowDialog(Me)
            Finally
                If MyPrv IsNot Nothing Then MyPrv.Dispose()
                Mdl_DB_Sql_Command(Me, " Del_Filde " & View_Name, True)
            End Try
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True)
        End Try
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Splits on commas, parses each trimmed part as a Long with the invariant culture allowing
    ''' only a leading sign, then rejoins. For example, " 12, -3" becomes "12,-3". An empty part or
    ''' text such as "1;2" throws FormatException, and a value beyond Long's range throws
    ''' OverflowException.
    ''' </summary>
    Private Shared Function ToIdList(ByVal ids As String) As String
        Dim parts As String() = ids.Split(","c)
        For i As Integer = 0 To parts.Length - 1
            parts(i) = Long.Parse(parts(i).Trim(), System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        Return String.Join(",", parts)
    End Function
 
End Class
