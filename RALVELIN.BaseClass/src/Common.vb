''' <summary>
''' Groups enumerations of numeric codes with two helpers. NVL substitutes a default for Nothing,
''' DBNull or empty-string values. AddNMonth shifts a "yyyy/mm/dd" date string by whole months and
''' clamps the day to the target month's length. NVL is Shared, but AddNMonth is an instance method,
''' so callers need a Common object to use it.
''' </summary>
Public Class Common

    ''' <summary>
    ''' Several names share one value, for example PER and Debit are both 1, so they cannot be told
    ''' apart when compared as numbers.
    ''' </summary>
    Enum NatureFields
        PER = 1
        MAZ = 2
        BNF = 3
        RDC = 4
        VAM = 5
        ConstBNF = 21
        ConstRDC = 22
        Debit = 1
        Credit = 2
        Code = 2
        FlexibleItem = 3
        FlexibleItemInv = 4
        FlexibleItemHour = 5
        Debt = 5
        Personalitem = 21
        Allowance = 21
        PersonalItemInv = 22
        Deduction = 22
        Number = 23
    End Enum

    Enum StatusPEOType
        [_PeopleCurrent] = 1
        [_Prescription] = 2
        HokmPErsonnel = 2
        Issue = 2
    End Enum
    Enum StatusType
        Peoples = 2
    End Enum
    Enum DomTypeFields
        [Prescription] = 1
        [Salary] = 2
        DomainItem = 1
        Code = 2
    End Enum

    Enum DomBaseInfo
        [BaseINfo] = 5
    End Enum
    Enum DomBaseInfoPersonely
        [POSTCode] = 19
        [TypeHokm] = 20
        [NezamType] = 14
        [MadrakTahsili] = 15
        [ReshteTahsili] = 32
        [JobGroup] = 34
        [InsuranceType] = 33
        [TitleJobInsurance] = 35
        [SupplementaryInsuranceType] = 36
        [StatusMiliraty] = 37
        [BankName] = 38
        [MARITAL_STATUS] = 39
        [Nationality] = 40
        [PersonelStatus] = 41
        [ConstantHokm] = 42
        [ConstantBenefit] = 43
        [ConstantReduce] = 44
        UnivStudy = 14
    End Enum
    ''' <summary>
    ''' ComboBox, List, FieldDomain, Lookups and _Domains all equal 13, so any of them matches the
    ''' same stored code.
    ''' </summary>
    Enum FieldType

        [_Decimal] = 6
        [_String] = 7
        [_Date] = 8
        [_Description] = 9
        [_Logical] = 12
        [_Domains] = 13
        Price = 6
        Survey_NU = 6
        [String] = 7
        Survey_staTic = 7
        DateTime = 8
        min = 9
        User_Defined = 9
        CheckBox = 12
        ComboBox = 13
        List = 13
        FieldDomain = 13
        Lookups = 13

    End Enum

    Enum TypeSalaryCompute
        [ComputeMonthly] = 23
        [ComputeBackPay] = 24
        [ComputePayOut] = 25
        TYPE_SALARY_COMPUTE_OUTOFPAYOUT = 23
        TYPE_SALARY_COMPUTE_workpayout = 25
    End Enum

    ''' <summary>
    ''' Only two distinct values exist: every add-style name is 0 and every edit-style name is 1.
    ''' </summary>
    Enum TypeMode
        [Add] = 0
        [Edit] = 1
        Insert = 0
        AddMode = 0
        cAdd = 0
        Add_New = 0
        Update = 1
        EditMode = 1
    End Enum

    Enum TypeStatus
        [interim] = 26
        [Definitive] = 27
        [Deleted] = 28
    End Enum
    Enum TypeSalary
        SalarySubmitted = 27
    End Enum

    Public Shared Function NVL(ByVal Variable As Object, ByVal Value As Object) As Object

        If Variable Is Nothing Then

            Return Value

        Else

            ' DBNull is tested before CStr, so a database null never reaches the string
            ' conversion.
            If IsDBNull(Variable) Then

                Return Value

            ElseIf CStr(Variable) = "" Then

                Return Value

            Else
                Return Variable

            End If

        End If


    End Function
    Function AddNMonth(ByVal StrDate As String, ByVal n As Integer) As String

        Dim nYear, nMonth, nDay, nTemp As Integer

        ' A "yyyy/mm" input gets day 01 appended, because the fixed-position parsing below assumes
        ' four-digit year, two-digit month and two-digit day.
        If StrDate.Length < 10 Then
            StrDate = StrDate & "/01"
        End If

        nYear = Val(Left(StrDate, 4))
        nMonth = Val(Left(Right(StrDate, 5), 2)) + n
        nDay = Val(Right(StrDate, 2))

        nTemp = 0

        ' Example: month 11 plus 3 gives 14, so 14 \ 12 adds one year and 14 Mod 12 leaves month
        ' 2.
        nTemp = nTemp + nMonth \ 12
        nMonth = nMonth Mod 12

        If nMonth < 0 Then
            nMonth = nMonth + 12
            nTemp = nTemp - 1
        End If

        ' Adding 1 to month 11 gives 12, which Mod turns into 0 with a carried year, so both are
        ' undone here.
        If nMonth = 0 Then
            nMonth = 12
            nTemp = nTemp - 1
        End If

        nYear = nYear + nTemp

        ' Months 7 through 11 cap the day at 30.
        If nDay = 31 And nMonth > 6 And nMonth < 12 Then
            nDay = 30
        End If

        If (nDay = 30 Or nDay = 31) And nMonth = 12 Then

            ' Example: year 1403 gives (1403 - 1303) Mod 4 = 0, so month 12 keeps day 30, while
            ' 1404 drops to 29.
            If ((nYear - 1303) Mod 4 = 0) Then
                nDay = 30
            Else
                nDay = 29
            End If

        End If

        ' Str puts a leading space before non-negative numbers, hence Trim. Month and day are
        ' zero-padded to two digits; the year is not padded.
        AddNMonth = Trim(Str(nYear)) & "/" & Right("0" & Trim(Str(nMonth)), 2) & "/" & Right("0" & Trim(Str(nDay)), 2)

    End Function

End Class
