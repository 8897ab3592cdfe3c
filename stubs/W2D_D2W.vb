' Stands in for W2D_D2W (ClsWin2Dos_Iran, ClsDos2Win_Iran): conversion between Windows (Unicode) Persian
' text and the Iran System DOS code page of insurance DBF files. A DOS string here is a String whose
' chars are the bytes (0-255). Iran System: ASCII below 128; Persian digits 80-89; letters 8D-FE with a
' byte per letter form; NBSP FF. DOS text is visual: right-to-left runs are stored reversed.
Namespace W2D_D2W

    Friend Module IranSystem
        ' Each entry: a letter, then the hex bytes of its isolated, final, initial and medial forms.
        Private Const Letters = "ء8F8F8F8F آ8D8D8D8D ا90919091 ب92929393 پ94949595 ت96969797 ث98989999 ج9A9A9B9B " &
            "چ9C9C9D9D ح9E9E9F9F خA0A0A1A1 دA2A2A2A2 ذA3A3A3A3 رA4A4A4A4 زA5A5A5A5 ژA6A6A6A6 سA7A7A8A8 " &
            "شA9A9AAAA صABABACAC ضADADAEAE طAFAFAFAF ظE0E0E0E0 عE1E2E4E3 غE5E6E8E7 فE9E9EAEA قEBEBECEC " &
            "کEDEDEEEE گEFEFF0F0 لF1F1F3F3 مF4F4F5F5 نF6F6F7F7 وF8F8F8F8 هF9F9FBFA یFDFCFEFE ئFDFC8E8E"
        ' Letters that join only to the letter before them (ء joins to none).
        Private Const RightJoining = "ءآادذرزژو"
        ' Arabic spellings written with the Persian letter of the same shape.
        Private Const Arabic = "كيىةۀأإؤ", Persian = "کییههااو"
        Private Const Signs = "،ـ؟", Mirrors = "()[]{}<>"
        Friend Const LamAlef = &HF2
        Friend ReadOnly Forms As New Dictionary(Of Char, Integer())
        Friend ReadOnly Back As New Dictionary(Of Integer, Char)

        Sub New()
            For Each e In Letters.Split(" "c)
                Forms(e(0)) = Enumerable.Range(0, 4).Select(Function(i) Convert.ToInt32(e.Substring(1 + 2 * i, 2), 16)).ToArray()
                For Each b In Forms(e(0))
                    If Not Back.ContainsKey(b) Then Back(b) = e(0)
                Next
            Next
            For i = 0 To 9
                Back(&H80 + i) = ChrW(&H6F0 + i)
            Next
            For i = 0 To 2
                Back(&H8A + i) = Signs(i)
            Next
            Back(&HFF) = ChrW(&HA0)
        End Sub

        Friend Function Normal(c As Char) As Char
            Dim i = Arabic.IndexOf(c)
            Return If(i < 0, c, Persian(i))
        End Function

        ' ـ joins on both sides like a letter.
        Friend Function Joins(c As Char) As Boolean
            Return (Forms.ContainsKey(c) AndAlso c <> "ء"c) OrElse c = "ـ"c
        End Function

        Friend Function JoinsNext(c As Char) As Boolean
            Return Joins(c) AndAlso Not RightJoining.Contains(c)
        End Function

        ' Visual order of a right-to-left line: runs of left-to-right text (L) keep their order, all else
        ' (R) is reversed; neutrals (N) between two L runs belong to them. Applying it twice gives the text
        ' back. Lines without R are left as they are.
        Friend Function Visual(t As String, cls As Char()) As String
            If Array.IndexOf(cls, "R"c) < 0 Then Return t
            Dim n = cls.Length, i = 0
            While i < n
                Dim j = i
                While j < n AndAlso cls(j) = "N"c
                    j += 1
                End While
                If j > i Then
                    Dim k = If(i > 0 AndAlso j < n AndAlso cls(i - 1) = "L"c AndAlso cls(j) = "L"c, "L"c, "R"c)
                    For m = i To j - 1
                        cls(m) = k
                    Next
                End If
                i = j + 1
            End While
            Dim sb As New Text.StringBuilder(n)
            i = n - 1
            While i >= 0
                Dim j = i
                While j > 0 AndAlso cls(j - 1) = cls(i)
                    j -= 1
                End While
                If cls(i) = "L"c Then
                    sb.Append(t, j, i - j + 1)
                Else
                    For m = i To j Step -1
                        Dim p = Mirrors.IndexOf(t(m))
                        sb.Append(If(p < 0, t(m), Mirrors(p Xor 1)))
                    Next
                End If
                i = j - 1
            End While
            Return sb.ToString()
        End Function

        Friend Function IsLatin(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) AndAlso AscW(c) < 128
        End Function
    End Module

    ' Windows text to Iran System DOS text.
    Public Class ClsWin2Dos_Iran
        Public ShowMsgBoxErrorIfOccur As Boolean
        ' True: ل followed by ا is written as the one lam-alef byte (F2).
        Public Set_LA_to_OneChar As Boolean

        Public Function Win2Dos(text As String) As String
            Dim s = String.Concat((If(text, "")).Where(Function(c) Not (AscW(c) >= &H64B AndAlso AscW(c) <= &H652 OrElse c = ChrW(&H670) OrElse c = ChrW(&H200D))).Select(Function(c) Normal(c)))
            Dim o As New Text.StringBuilder, cls As New List(Of Char), bad = ""
            Dim i = 0
            While i < s.Length
                Dim c = s(i)
                If Forms.ContainsKey(c) Then
                    Dim prev = i > 0 AndAlso JoinsNext(s(i - 1)), nxt = JoinsNext(c) AndAlso i + 1 < s.Length AndAlso Joins(s(i + 1))
                    If Set_LA_to_OneChar AndAlso c = "ل"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "ا"c Then
                        o.Append(ChrW(LamAlef))
                        i += 1
                    Else
                        o.Append(ChrW(Forms(c)(If(prev, If(nxt, 3, 1), If(nxt, 2, 0)))))
                    End If
                    cls.Add("R"c)
                ElseIf c >= "۰"c AndAlso c <= "۹"c OrElse c >= "٠"c AndAlso c <= "٩"c Then
                    o.Append(ChrW(&H80 + AscW(c) Mod 16))
                    cls.Add("L"c)
                ElseIf "،ـ؟".Contains(c) Then
                    o.Append(ChrW(&H8A + "،ـ؟".IndexOf(c)))
                    cls.Add("R"c)
                ElseIf c = ChrW(&H200C) Then
                    ' zero-width non-joiner: it only breaks the joining
                ElseIf AscW(c) < 128 OrElse c = ChrW(&HA0) Then
                    o.Append(If(c = ChrW(&HA0), ChrW(&HFF), c))
                    cls.Add(If(IsLatin(c), "L"c, "N"c))
                Else
                    o.Append("?"c)
                    cls.Add("N"c)
                    bad &= c
                End If
                i += 1
            End While
            If bad <> "" AndAlso ShowMsgBoxErrorIfOccur Then MsgBox("این نویسه‌ها در کد ایران سیستم نیستند: " & bad)
            Return Visual(o.ToString(), cls.ToArray())
        End Function
    End Class

    ' Iran System DOS text (as read from a DBF file) to Windows text.
    Public Class ClsDos2Win_Iran
        ' Other values than strings (numbers, dates, DBNull) are returned as they are.
        Public Function Dos2Win_ReadFromTextInWin(value As Object) As Object
            If Not TypeOf value Is String Then Return value
            Dim s = CStr(value).TrimEnd(" "c)
            Dim cls = s.Select(Function(c) If(IsLatin(c) OrElse c >= ChrW(&H80) AndAlso c <= ChrW(&H89), "L"c,
                                              If(c >= ChrW(&H8A) AndAlso c <= ChrW(&HFE) AndAlso Not (c >= ChrW(&HB0) AndAlso c <= ChrW(&HDF)), "R"c, "N"c))).ToArray()
            Dim o As New Text.StringBuilder
            For Each c In Visual(s, cls)
                If AscW(c) = LamAlef Then
                    o.Append("لا")
                ElseIf Back.ContainsKey(AscW(c)) Then
                    o.Append(Back(AscW(c)))
                Else
                    o.Append(c)
                End If
            Next
            Return o.ToString()
        End Function
    End Class

End Namespace
