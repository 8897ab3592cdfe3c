' Lists report templates (.MRT files in Dir_Report) whose description equals Rpt_Name and shows
' their aliases in CBM_Rpt. Each alias maps by index to its file path in cRPT_Name. Choosing an
' entry loads, compiles and renders that file in StiViewer against Rpt_Dataset. Callers must set
' Rpt_Name and Rpt_Dataset before the form loads.
Imports RALVELIN.Data
Imports RALVELIN.Public
Imports RALVELIN.Error
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Engine
Imports Stimulsoft.Report.Print
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Components
Public Class frm_ST_Report
    Public SetFoucos As Boolean = True
    Public LBLColor As Color

    Public Rpt_Name As String
    Public Rpt_Dataset As DataSet
    ''' <summary>
    ''' Holds indices 0 to 20, kept parallel to CBM_Rpt items, so the combo's SelectedIndex picks
    ''' the file path.
    ''' </summary>
    Public cRPT_Name(20) As String
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub New()
        InitializeComponent()
        Mdl_GraphicLoad(Me, Me.Text, 0)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")

        ' The caller's dataset is registered before any template is loaded or rendered.
        StiReport.RegData(Rpt_Dataset)

        L_Data()

    End Sub
    Sub L_Data()
        Dim Nm As Integer
        If My.Computer.FileSystem.DirectoryExists(Dir_Report) Then
            For Each Fl_Report As String In My.Computer.FileSystem.GetFiles(Dir_Report)

                If My.Computer.FileSystem.GetFileInfo(Fl_Report).Extension.ToUpper = ".MRT" Then
                    ' Every template is loaded into the same StiReport just to read its
                    ' description and alias. StiReport therefore holds the last file scanned, so
                    ' Load_RPT reloads by path.
                    StiReport.Load(Fl_Report)
                    If StiReport.ReportDescription = Rpt_Name Then
                        CBM_Rpt.Items.Add(StiReport.ReportAlias)
                        cRPT_Name(Nm) = Fl_Report
                        Nm += 1
                    End If
                End If
            Next
        End If
        ' Setting the index fires SelectedIndexChanged, which renders the first report and removes
        ' the wait overlay. With no matching templates, the overlay is removed here instead.
        If CBM_Rpt.Items.Count > 0 Then CBM_Rpt.SelectedIndex = 0 Else Mdl_Wait_Remove(Me)
    End Sub
    ''' <summary>
    ''' Loads, updates script, compiles, attaches to the viewer, then renders. The wait overlay is
    ''' removed on success and on error.
    ''' </summary>
    Sub Load_RPT(ByVal Name_RPT As String)
        On Error GoTo L0
        StiReport.Load(Name_RPT)
        StiReport.ScriptUpdate()
        StiReport.Compile()
        StiViewer.Report = StiReport
        StiViewer.SetZoomPageWidth()
        StiReport.Render()
        Mdl_Wait_Remove(Me)
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, Me.Name, True, "")
        Mdl_Wait_Remove(Me)
    End Sub

    Public Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        StiReport.Print(True)

    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        ' The designer opens only when the edit-permission check passes. Afterwards the edit is
        ' logged and the selected file is reloaded from disk.
        If Not Mdl_User_Report_Edit() Then Exit Sub
        On Error GoTo L0
        StiReport.Design()
        MDL_User_Log(ZS_User_Log.User_Report_Edit, Nothing, Me.Text)

        Load_RPT(cRPT_Name(CBM_Rpt.SelectedIndex))
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, Me.Name, True, "")
    End Sub
    ''' <summary>
    ''' Closing the viewer closes the whole form.
    ''' </summary>
    Private Sub StiViewer_Close(ByVal sender As Object, ByVal e As EventArgs) Handles StiViewer.Close

        CmdExit_Click(CmdExit, e)

    End Sub

    Private Sub CBM_Rpt_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBM_Rpt.SelectedIndexChanged
        On Error GoTo L0
        Load_RPT(cRPT_Name(CBM_Rpt.SelectedIndex))
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, Me.Name, True, "")

    End Sub
End Class
