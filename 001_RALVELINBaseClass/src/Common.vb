Public Class Common

    Enum NatureFields
        PER = 1
        MAZ = 2
        BNF = 3
        RDC = 4
        VAM = 5
        ConstBNF = 21
        ConstRDC = 22
    End Enum

    Enum StatusPEOType
        [_PeopleCurrent] = 1
        [_Prescription] = 2
    End Enum
    Enum DomTypeFields
        [Prescription] = 1
        [Salary] = 2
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
    End Enum
    Enum FieldType

        [_Decimal] = 6
        [_String] = 7
        [_Date] = 8
        [_Description] = 9
        [_Logical] = 12
        [_Domains] = 13

    End Enum

    Enum TypeSalaryCompute
        [ComputeMonthly] = 23
        [ComputeBackPay] = 24
        [ComputePayOut] = 25
    End Enum

    Enum TypeMode
        [Add] = 0
        [Edit] = 1
    End Enum

    Enum TypeStatus
        [interim] = 26
        [Definitive] = 27
        [Deleted] = 28
    End Enum

    Public Shared Function NVL(ByVal Variable As Object, ByVal Value As Object) As Object

        If Variable Is Nothing Then

            Return Value

        Else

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

        If StrDate.Length < 10 Then
            StrDate = StrDate & "/01"
        End If

        nYear = Val(Left(StrDate, 4))
        nMonth = Val(Left(Right(StrDate, 5), 2)) + n
        nDay = Val(Right(StrDate, 2))

        nTemp = 0

        nTemp = nTemp + nMonth \ 12
        nMonth = nMonth Mod 12

        If nMonth = 0 Then
            nMonth = 12
            nTemp = nTemp - 1
        End If

        nYear = nYear + nTemp

        If nDay = 31 And nMonth > 6 And nMonth < 12 Then
            nDay = 30
        End If

        If (nDay = 30 Or nDay = 31) And nMonth = 12 Then

            If ((nYear - 1303) Mod 4 = 0) Then
                nDay = 30
            Else
                nDay = 29
            End If

        End If

        AddNMonth = Trim(Str(nYear)) & "/" & Right("0" & Trim(Str(nMonth)), 2) & "/" & Right("0" & Trim(Str(nDay)), 2)

    End Function

End Class
