''' <summary>
''' تبدیل عدد به حروف فارسی
''' </summary>
Public Class Mld_AdadRoHarf
    ''' <summary>
    ''' Rial adds the currency word after the number words; None leaves them bare.
    ''' </summary>
    Public Enum Exchange
        None
        Rial
    End Enum

    Private Shared ReadOnly Yekan() As String = {"", "یک", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه", "ده", "یازده", "دوازده", "سیزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
    Private Shared ReadOnly Dahgan() As String = {"", "", "بیست", "سی", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
    Private Shared ReadOnly Sadgan() As String = {"", "یکصد", "دویست", "سیصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
    Private Shared ReadOnly Vahed() As String = {"", " هزار", " میلیون", " میلیارد", " تریلیون", " تریلیارد", " کوادریلیون"}

    ''' <summary>
    ''' Words one group of 0 to 999: hundreds, then tens from 20 up, then 1 to 19 straight from
    ''' Yekan, joined by " و ". For example, 215 gives Sadgan(2) and then Yekan(15), because 15 is
    ''' below 20. A group of 0 gives an empty string.
    ''' </summary>
    Private Shared Function Mdl_Se_Ragham(ByVal n As Integer) As String
        Dim xList As New Collections.Generic.List(Of String)
        If n >= 100 Then xList.Add(Sadgan(n \ 100))
        n = n Mod 100
        If n >= 20 Then
            xList.Add(Dahgan(n \ 10))
            n = n Mod 10
        End If
        If n > 0 Then xList.Add(Yekan(n))
        Return String.Join(" و ", xList)
    End Function

    ''' <summary>
    ''' Splits the absolute value into thousand groups from the lowest up and inserts each at the
    ''' front. For example, 1234 gives 234 with Vahed(0), then 1 with Vahed(1). Zero groups are
    ''' skipped. Decimal makes Long.MinValue positive without overflow, and Vahed's seven entries
    ''' cover Long's seven groups.
    ''' </summary>
    Public Shared Function ConvertNumber(ByVal n As Long, ByVal Mode As Exchange) As String
        Dim xList As New Collections.Generic.List(Of String)
        Dim xNum As Decimal = Math.Abs(CDec(n))
        Dim I As Integer = 0
        Do While xNum > 0
            Dim xSe As Integer = CInt(xNum Mod 1000)
            If xSe > 0 Then xList.Insert(0, Mdl_Se_Ragham(xSe) & Vahed(I))
            xNum = Decimal.Truncate(xNum / 1000)
            I += 1
        Loop
        ConvertNumber = If(xList.Count = 0, "صفر", If(n < 0, "منفی ", "") & String.Join(" و ", xList))
        If Mode = Exchange.Rial Then ConvertNumber &= " ریال"
    End Function
End Class
