' Wraps one shared Databank instance in module-level functions, so forms can open queries, run
' commands, look up values, delete rows and bind grids without holding the object themselves. Each
' Mdl_ function passes its arguments to the matching Databank method and adds fixed trailing
' values that callers never choose. The instance is created when the module is first used, so the
' SqlUser and SqlPassword settings must already be in the application configuration. Mdl_DB_SMA
' reuses the DataTable overload of Mdl_DB_Open_Data rather than calling the Databank directly.
Imports RALVELIN.Data

Module MdlsDataBank
    ''' <summary>
    ''' Built once, when the module is first used, from the database name and the SqlUser and
    ''' SqlPassword entries of appSettings; every function below shares this one object.
    ''' </summary>
    Public E_Data As New Databank("EHS_SALARY", System.Configuration.ConfigurationManager.AppSettings("SqlUser"), System.Configuration.ConfigurationManager.AppSettings("SqlPassword"), E_Public, E_Error, 300, False)
    Public E_Back As BackUP

    Public Function Mdl_DB_Open_Data(Meform As Form, ByVal db_dataSet As DataSet, ByVal queryString As String _
                                     , Optional ByRef db_Adaptor As SqlClient.SqlDataAdapter = Nothing, Optional Name_Adabtor As String = "DB") As Boolean

        Return E_Data.Open_Data(Meform, db_dataSet, queryString, db_Adaptor, Name_Adabtor)

    End Function
    ''' <summary>
    ''' The DataTable overload is chosen by the type of the second argument, and unlike the DataSet
    ''' overload above it takes no adapter.
    ''' </summary>
    Public Function Mdl_DB_Open_Data(Meform As Form, ByVal db_DataTable As DataTable, ByVal queryString As String _
                                     ) As Boolean
        Return E_Data.Open_Data(Meform, db_DataTable, queryString, True)
    End Function

    Public Function Mdl_MsgBox_Delete(MeForm As Form, NameTable As String, NameField As String, Val_Data As String, _
                                      Optional AndSql As String = "", Optional Matn As String = "", Optional is_MsgBox As Boolean = True) As Boolean
        Return E_Data.MsgBox_Delete(MeForm, NameTable, NameField, Val_Data, AndSql, Matn, is_MsgBox, False)
    End Function
    Public Function Mdl_DB_Sql_Command(MeForm As Form, strSql As String, Optional isMSGError As Boolean = True, Optional ByRef xError As String = "") As Boolean
        Return E_Data.Sql_Command(MeForm, strSql, isMSGError, xError, Nothing)
    End Function

    Public Function MDL_DB_Find_Data(ByVal Meform As Form, ByVal SqlString As String) As Object
        Return E_Data.Find_Data(Meform, SqlString)
    End Function

    Public Function Mdl_DB_Find_Dual_Data(ByVal Meform As Form, ByVal SqlString As String _
                                          , Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing _
                                          , Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing _
                                          , Optional ByRef fld5 As Object = Nothing _
                                          ) As Object


        Return E_Data.Find_Dual_Data(Meform, SqlString, fld1, fld2, fld3, fld4, fld5, Nothing)

    End Function

    Public Function Mdl_DB_Max_Data(ByVal Meform As form, ByVal Sql_Table As String, ByVal Sql_Filde As String _
                                    , Optional isMin As Integer = 1) As Long
        Return E_Data.Max_Data(Meform, Sql_Table, Sql_Filde, isMin)
    End Function

    ''' <summary>
    ''' Loads the query into a new DataTable and binds it to the grid. If loading fails, it returns
    ''' False before touching the grid, so the grid keeps its previous data source.
    ''' </summary>
    Public Function Mdl_DB_SMA(MeForm As Form, ByRef DGW As DataGridView, SqlStr_SMA As String _
                                    , Optional cBed As Integer = -1, Optional cBes As Integer = -1) As Boolean
        Dim dt As New DataTable
        If Not Mdl_DB_Open_Data(MeForm, dt, SqlStr_SMA) Then Return False
        DGW.DataSource = dt
        Return True
    End Function

End Module
