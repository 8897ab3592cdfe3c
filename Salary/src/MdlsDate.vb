' Converts between DateTime values and calendar text: yyyy/MM/dd strings in the Persian or Hijri
' calendar, dates written out in words, month names, and Persian date and time text back to a
' DateTime. All conversions use the shared Pdate and Hdate calendars. The Hijri overload changes
' Hdate's adjustment for every later Hijri call. MDL_K_Taghvim opens the calendar form and returns
' whatever that form leaves in K_Date_TG.
Imports System.Globalization
Imports Salary.MdlsXML
Imports Salary.MdlsPoblic
Imports System.Data.SqlClient
Imports System.Math
Imports RALVELIN_Data.RALVELIN2_Data
Module MdlsDate
    Public Pdate As New System.Globalization.PersianCalendar
    Public Hdate As New System.Globalization.HijriCalendar
    Public HijriAdjustment As Integer = -2
    Public K_Date_TG As String
    ''' <summary>
    ''' Pads month and day to two digits and leaves the year as is, e.g. Persian year 1402, month 3,
    ''' day 7 gives "1402/03/07".
    ''' </summary>
    Public Function Mdl_Date_Load(ByVal thisDate As DateTime) As String
        Dim ThisYear, ThisMonth, ThisDay
        ThisYear = Pdate.GetYear(thisDate)
        ThisMonth = Pdate.GetMonth(thisDate)
        ThisDay = Pdate.GetDayOfMonth(thisDate)

        If ThisMonth.ToString.Length = 1 Then
            ThisMonth = "0" & ThisMonth
        End If
        If ThisDay.ToString.Length = 1 Then
            ThisDay = "0" & ThisDay
        End If

        Return ThisYear & "/" & ThisMonth & "/" & ThisDay

    End Function
    Public Function Mdl_Date_Load(ByVal thisDate As DateTime, ByVal HijriAdj As Long) As String
        Dim ThisYear, ThisMonth, ThisDay
        ' The adjustment is set on the shared Hdate and stays for later calls until it is set
        ' again.
        Hdate.HijriAdjustment = HijriAdj
        ThisYear = Hdate.GetYear(thisDate)
        ThisMonth = Hdate.GetMonth(thisDate)
        ThisDay = Hdate.GetDayOfMonth(thisDate)

        If ThisMonth.ToString.Length = 1 Then
            ThisMonth = "0" & ThisMonth
        End If
        If ThisDay.ToString.Length = 1 Then
            ThisDay = "0" & ThisDay
        End If
        Return ThisYear & "/" & ThisMonth & "/" & ThisDay
    End Function
    ''' <summary>
    ''' xDate must hold three slash-separated numbers (Persian year/month/day) and xTime at least
    ''' "h:m"; seconds and milliseconds are always 1. For example, "1402/01/01" with "08:30" gives
    ''' Persian 1402-01-01 08:30:01.001 as a DateTime.
    ''' </summary>
    Public Function Mdl_Date_To_Miladi(xDate As String, xTime As String) As DateTime
        Dim TObjDate() = Split(xDate, "/")
        Dim TObjTime() = Split(xTime, ":")
        ' An hour above 23 or a minute above 59 falls back to 0 instead of failing; Val also gives
        ' 0 for non-numeric text.
        If Val(TObjTime(0)) > 23 Then TObjTime(0) = "0"
        If Val(TObjTime(1)) > 59 Then TObjTime(1) = "0"

        Dim xfD As DateTime = Pdate.ToDateTime(CInt(TObjDate(0)), CInt(TObjDate(1)), CInt(TObjDate(2)), Val(TObjTime(0)), Val(TObjTime(1)), 1, 1)
        Return xfD

    End Function
    ''' <summary>
    ''' When thisDate is left at Nothing it equals DateTime.MinValue, and the date is read from
    ''' Date_Fa as year/month/day text instead. Day and year go through Mld_AdadRoHarf.ConvertNumber
    ''' and the month through Mdl_Date_Mah with the suffix; the result reads day, month, then year.
    ''' </summary>
    Public Function Mdl_Date_sale(Optional ByVal thisDate As DateTime = Nothing, Optional ByVal Date_Fa As String = "") As String
        Dim strDay, strMonth, strYear As String
        If thisDate <> DateTime.MinValue Then
            strDay = Pdate.GetDayOfMonth(thisDate)
            strMonth = Pdate.GetMonth(thisDate)
            strYear = Pdate.GetYear(thisDate)
        Else
            Dim TadObj() As String = Split(Date_Fa, "/")
            strYear = TadObj(0)
            strMonth = TadObj(1)
            strDay = TadObj(2)
        End If
        strDay = " " & Mld_AdadRoHarf.ConvertNumber(CLng(strDay), Mld_AdadRoHarf.Exchange.None)
        strMonth = Mdl_Date_Mah(CInt(strMonth), True)
        strYear = " سال " & Mld_AdadRoHarf.ConvertNumber(CLng(strYear), Mld_AdadRoHarf.Exchange.None)
        Return strDay & " " & strMonth & strYear
    End Function
    ''' <summary>
    ''' Persian solar month names for 1 to 12; any other number gives an empty name, still followed
    ''' by the suffix when is_Mah is True.
    ''' </summary>
    Public Function Mdl_Date_Mah(ByVal Mah As Integer, ByVal is_Mah As Boolean)
        Dim Mah_Name As String = ""
        Select Case Mah
            Case 1
                Mah_Name = "فروردين"
            Case 2
                Mah_Name = "ارديبهشت"
            Case 3
                Mah_Name = "خرداد"
            Case 4
                Mah_Name = "تير"
            Case 5
                Mah_Name = "مرداد"
            Case 6
                Mah_Name = "شهريور"
            Case 7
                Mah_Name = "مهر"
            Case 8
                Mah_Name = "آبان"
            Case 9
                Mah_Name = "آذر"
            Case 10
                Mah_Name = "دي"
            Case 11
                Mah_Name = "بهمن"
            Case 12
                Mah_Name = "اسفند"
        End Select
        If is_Mah Then Mah_Name &= " ماه"
        Return Mah_Name
    End Function
    ''' <summary>
    ''' This one-argument overload returns Hijri lunar month names, and an empty string outside 1 to
    ''' 12.
    ''' </summary>
    Public Function Mdl_Date_Mah(ByVal Mah As Integer)
        Dim Mah_Name As String = ""
        Select Case Mah
            Case 1
                Mah_Name = "محرم"
            Case 2
                Mah_Name = "صفر"
            Case 3
                Mah_Name = "ربیع الاول"
            Case 4
                Mah_Name = "ربیع الثانی"
            Case 5
                Mah_Name = "جمادی الاول"
            Case 6
                Mah_Name = "جمادی الثانی"
            Case 7
                Mah_Name = "رجب"
            Case 8
                Mah_Name = "شعبان"
            Case 9
                Mah_Name = "رمضان"
            Case 10
                Mah_Name = "شوال"
            Case 11
                Mah_Name = "ذیقعده"
            Case 12
                Mah_Name = "ذیحجه"
        End Select
        Return Mah_Name
    End Function
    ''' <summary>
    ''' K_Date_TG is cleared first so a pick from an earlier call isn't returned; the result is
    ''' whatever the form has stored there once MDL_Form_Load returns, or Nothing if it stored none.
    ''' </summary>
    Public Function MDL_K_Taghvim(ByVal Meform As System.Windows.Forms.Form, ByVal Date_V As String)
        K_Date_TG = Nothing
        MDL_Form_Load(Meform, frm_K_G_Taghvim, Nothing, Date_V, True, True)
        Return K_Date_TG
    End Function

End Module
