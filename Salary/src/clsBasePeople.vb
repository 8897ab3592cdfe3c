Imports RALVELIN.BaseClass

Public Class clsBasePeople
    Inherits RALVELIN.BaseClass.People

    ''' <summary>
    ''' Shadows gives callers of this class the derived row type in place of the base Row.
    ''' </summary>
    Public Shadows Row As New clsRow
    Public Class clsRow
        Inherits RALVELIN.BaseClass.People.clsRow

    End Class

    ''' <summary>
    ''' فیلدهای حکمی در PEOPLE_PROP و فیلدهای حقوقی در Salary_Details
    ''' </summary>
    Private Function Mdl_Table(ByVal vType As Common.DomTypeFields) As String
        ' Every type except Salary maps to PEOPLE_PROP.
        Return IIf(vType = Common.DomTypeFields.Salary, "Salary_Details", "PEOPLE_PROP")
    End Function

    ''' <summary>
    ''' Dates are stored as 10-character strings, and any kind not listed becomes nvarchar(4000).
    ''' </summary>
    Private Function Mdl_SqlType(ByVal vFieldType As Common.FieldType) As String
        Select Case vFieldType
            Case Common.FieldType._Decimal : Return "float"
            Case Common.FieldType._Date : Return "varchar(10)"
            Case Common.FieldType._Logical : Return "bit"
            Case Common.FieldType._Domains : Return "bigint"
            Case Else : Return "nvarchar(4000)"
        End Select
    End Function

    Public Sub AlterColumn(ByVal vFieldName As String, ByVal vFieldType As Common.FieldType, ByVal vType As Common.DomTypeFields)
        ' Adds a new column of the mapped type to the table that vType chooses. The name is
        ' bracketed in the DDL text.
        E_Data.ExecuteNonquery(Nothing, " alter Table " & Mdl_Table(vType) & " Add [" & vFieldName & "] " & Mdl_SqlType(vFieldType))
    End Sub

    Public Sub AlterFieldType(ByVal vFieldName As String, ByVal vFieldType As Common.FieldType, ByVal vType As Common.DomTypeFields)
        ' Changes the type of an existing column in the same table choice as AlterColumn.
        E_Data.ExecuteNonquery(Nothing, " alter Table " & Mdl_Table(vType) & " Alter Column [" & vFieldName & "] " & Mdl_SqlType(vFieldType))
    End Sub

    ''' <summary>
    ''' آیا ستون فیلد در جدول خود مقداری دارد؟ (ماهیت 1 و 2 در PEOPLE_PROP)
    ''' </summary>
    Public Function ControlEntityData(ByVal vFieldName As String, ByVal vFieldType As Common.FieldType, ByVal vSystemType As Integer) As Boolean
        ' Here the table is chosen by system type, not by DomTypeFields. The result is True once
        ' any row holds a non-null value.
        Return E_Data.ExecuteScalar(Nothing, " select count(*) from " & IIf(vSystemType <= 2, "PEOPLE_PROP", "Salary_Details") & " where [" & vFieldName & "] is not null") > 0
    End Function

    ''' <summary>
    ''' آیا بیت کد در مقدار جمع شده (مثل Employee_Nezam) روشن است؟
    ''' </summary>
    Public Function GetResultBinary(ByVal vValue As Object, ByVal vCode As Object) As Boolean
        ' A null value counts as 0. The result is True only when every bit of vCode is set. For
        ' example, value 6 with code 2 gives 2 = 2, so True; with code 5 it gives 4, which is not
        ' 5, so False. Code 0 is always True.
        Return (CLng(Common.NVL(vValue, 0)) And CLng(vCode)) = CLng(vCode)
    End Function

End Class
