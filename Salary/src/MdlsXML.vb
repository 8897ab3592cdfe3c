' Stores one row of named settings per form in XML files in the Setting folder beside the program,
' and reads them back. Mdl_XML_Save creates the file when it is missing, then overwrites the
' form's table or builds it from the ObjectSet names. Mdl_XML_Read fills the ObjectSet values from
' that table. Both match values to columns by position, so the array must keep its order and
' length between save and read.
Imports RALVELIN.Class_Pub.RALVELIN2_Pub
Imports System.Data
Imports System.Data.SqlClient
Imports Salary.My.Resources
Imports Salary.MdlsPoblic
Module MdlsXML
    Public Dir_Setting As String = My.Application.Info.DirectoryPath & "\Setting\"
    Public Sub Mdl_XML_Save(ByVal xName_Form As String, ByVal xName_file As String, ByVal xName_Dataset As String, ByVal xObj() As ObjectSet)
        Dim DataSet As System.Data.DataSet = New System.Data.DataSet("dataSet")
        Dim dConfig As System.Data.DataRow
        Dim i = 0, xCount As Integer = xObj.Length - 1

        Dim McolArtist() As System.Data.DataColumn = Nothing
        ReDim McolArtist(xCount)
        ' Dir returns an empty string for a missing file, and in a Visual Basic string comparison
        ' that equals Nothing.
        If Dir(Dir_Setting & xName_file) = Nothing Then
            Dim DataSetCreate As System.Data.DataSet = New System.Data.DataSet("dataSet")
            DataSetCreate.Namespace = xName_Dataset
            DataSetCreate.AcceptChanges()
            DataSetCreate.WriteXml(Dir_Setting & xName_file)
            DataSetCreate.Dispose()
        End If

        DataSet.ReadXml(Dir_Setting & xName_file)
        ' ToString turns the result into "True" or "False", which the If converts back to Boolean.
        ' An existing table keeps its columns and only row 0 is overwritten by index, so xObj must
        ' not have more entries than the table has columns.
        If DataSet.Tables.Contains(xName_Form).ToString Then
            For i = 0 To xCount
                DataSet.Tables(xName_Form).Rows(0)(i) = xObj(i).Value
            Next
        Else
            Dim xt As System.Data.DataTable = New System.Data.DataTable(xName_Form)
            DataSet.Namespace = xName_Dataset
            For i = 0 To xCount
                McolArtist(i) = New System.Data.DataColumn(xObj(i).Name)
            Next
            For i = 0 To xCount
                xt.Columns.Add(McolArtist(i))
            Next
            DataSet.Tables.Add(xt)
            dConfig = xt.NewRow()
            For i = 0 To xCount
                dConfig(i) = xObj(i).Value
            Next
            xt.Rows.Add(dConfig)
        End If
        DataSet.AcceptChanges()

        DataSet.WriteXml(Dir_Setting & xName_file)
        DataSet.Dispose()
    End Sub

    Public Sub Mdl_XML_Read(ByVal xName_Form As String, ByVal xName_file As String, ByVal xName_Dataset As String, ByRef xObj() As ObjectSet)

        Dim DataSet As System.Data.DataSet = New System.Data.DataSet
        Dim i As Integer = 0, xCount As Integer = xObj.Length - 1

        ' With no file, and likewise with no table for the form, xObj keeps the values the caller
        ' passed in, which act as defaults.
        If Dir(Dir_Setting & xName_file) = Nothing Then Exit Sub

        DataSet.ReadXml(Dir_Setting & xName_file)
        If DataSet.Tables.Contains(xName_Form).ToString Then
            For i = 0 To xCount
                ' Values come back as strings by column index, whatever type was saved.
                xObj(i).Value = DataSet.Tables(xName_Form).Rows(0)(i).ToString
            Next
        End If
    End Sub
End Module
