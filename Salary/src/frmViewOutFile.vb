Imports System.Data.SqlClient
Public Class frmViewOutFile
    ''' <summary>
    ''' Row key into dbo.CreateOutFile that picks which columns the print query selects and which
    ''' report layout is loaded, so it must be set before CmdPrint is clicked.
    ''' </summary>
    Public CF_ID As Long
    Dim _clsCreateoutfile As New clsCreateoutfile
    Private vFox As New RALVELIN.Data.FoxPro

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Dim MyDataSet As New DataSet
        ' Runs only if the global temp table ##TempOutFile_11 exists, otherwise no result set
        ' comes back. Each matching row adds ",Field_Eng_Name as 'Field_Frs_Name'", and RIGHT
        ' drops the first comma: rows (A,x),(B,y) give "select A as 'x',B as 'y' from
        ' ##TempOutFile_11".
        Dim M_SQL As String = " IF EXISTS(SELECT NAME FROM tempdb.dbo.sysobjects WHERE NAME='##TempOutFile_11')   " & vbCrLf & _
           "   Begin " & vbCrLf & _
           "             declare @a varchar(MAX) , @SQL varchar(MAX) " & vbCrLf & _
           "        set @a=''" & vbCrLf & _
           "        select  @a= @a+','+ Field_Eng_Name +' as '+''''+ Field_Frs_Name +'''' from dbo.CreateOutFile" & vbCrLf & _
           "        where CF_ID=" & CF_ID & vbCrLf & _
           "        set @a= RIGHT(@a, len(@a)-1)" & vbCrLf & _
           "       --print @a " & vbCrLf & _
           "        set @SQL=' select '+@a+' from ##TempOutFile_11   '   " & vbCrLf & _
           "        print @SQL " & vbCrLf & _
           "        Exec(@SQL) " & vbCrLf & _
           "   END "

        Dim MyAdp As New SqlClient.SqlDataAdapter
        ' Stops here when the fill reports failure, so no report is opened.
        If Not E_Data.Fill_Adapter(Me, MyAdp, MyDataSet, M_SQL, "DS_Out") Then Exit Sub

        Dim Namefilter As String = ""

        ' The report name carries the key, e.g. CF_ID 5 loads "Report_Out5".
        Mdl_Reprot_Load(Me, MyDataSet, "Report_Out" & CF_ID, Namefilter, "")
    End Sub
    ''' <summary>
    ''' IS_File decides whether the button for loading a .dbf file is offered.
    ''' </summary>
    Public Sub New(ByVal IS_File As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If IS_File Then
            btnOpen.Visible = True
        Else
            btnOpen.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Encodes the text with the system default code page and decodes those bytes as UTF-8 without
    ''' a BOM; DBNull is returned unchanged.
    ''' </summary>
    Public Function BinaryUTF8ToString(ByVal badEncodingText)
        If IsDBNull(badEncodingText) Then
            Return DBNull.Value
        End If

        ' Convert text to byte array.
        Dim encoding As System.Text.Encoding = System.Text.Encoding.Default
        Dim bytes() As Byte = encoding.GetBytes(badEncodingText)

        ' Convert back to string, using correct encoding.
        Dim win1256Encoding As New System.Text.UTF8Encoding(False)
        Return win1256Encoding.GetString(bytes)
    End Function
    Private Sub Show_info(ByVal cPatch As String, ByVal cName As String)
        Dim cConnect As Integer
        ' The FoxPro connection is opened on the folder, and the file name is later queried as the
        ' table.
        cConnect = vFox.GetFoxProConnection(cPatch)

        cConnect = _clsCreateoutfile.setConn(cPatch, cConnect)
        Dim DT As New DataTable
        DT = vFox.LoadFromFoxPro("Select * From " & cName, cConnect)
        Dim _DOs2WinBase As New W2D_D2W.ClsDos2Win_Iran
        If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then
            For I = 0 To DT.Rows.Count - 1
                For J = 0 To DT.Columns.Count - 1
                    ' Each cell, with nulls passed through MDL_Null_Load, is rewritten in place by
                    ' the Dos2Win converter before binding.
                    DT.Rows(I).Item(J) = _DOs2WinBase.Dos2Win_ReadFromTextInWin(MDL_Null_Load(DT.Rows(I).Item(J)))
                Next J
            Next I

            ' Old columns are cleared so a second file with a different layout does not keep the
            ' previous columns.
            If Not grdTempOut.Grid.RootTable Is Nothing Then
                grdTempOut.Grid.RootTable.Columns.Clear()
            End If
            grdTempOut.Initialize_DB(DT, True, "", "")

            ' The first three columns get no total; every later column shows a sum.
            For z As Integer = 3 To grdTempOut.Columns.Count - 1
                grdTempOut.Grid.RootTable.Columns(z).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum

            Next

        End If



    End Sub
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim OFD As New OpenFileDialog
        With OFD
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = ".dbf"
            .FileName = "Export/"
            .Filter = "FoxPro Database | *.dbf"
            .Title = "بارگزاری فایل بیمه"

            ' The input language is English while the dialog is open and is set back to Farsi
            ' afterwards, whether or not a file was picked.
            Mdl_Chang_Lang(Zen_Noe_Lang.z_English)
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fName As String = System.IO.Path.GetFileName(OFD.FileName)
                Dim ccPath As String = System.IO.Path.GetDirectoryName(OFD.FileName)
                Show_info(ccPath, fName)
            End If
            Mdl_Chang_Lang(Zen_Noe_Lang.z_Farsi)
        End With
    End Sub

    Private Sub frmViewOutFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
