' Stand-in for the ConvertWindowsPersianToDos library: converts Persian (Unicode) text to the Iran System
' DOS code page, as the insurance disk (DBF) file needs: shaped letter forms, digits 0x80-0x89, visual order.
Namespace ConvertWindowsPersianToDos

    Public Class WindowsPersianToDos

        Private Const Isolated As Integer = 0
        Private Const Final As Integer = 1
        Private Const Initial As Integer = 2
        Private Const Medial As Integer = 3

        ' Iran System byte of each letter form: isolated, final, initial, medial.
        Private Shared ReadOnly Forms As New Dictionary(Of Char, Byte()) From {
            {"ا"c, {&H90, &H91, &H90, &H91}}, {"آ"c, {&H8D, &H8D, &H8D, &H8D}},
            {"ب"c, {&H92, &H92, &H93, &H93}}, {"پ"c, {&H94, &H94, &H95, &H95}},
            {"ت"c, {&H96, &H96, &H97, &H97}}, {"ث"c, {&H98, &H98, &H99, &H99}},
            {"ج"c, {&H9A, &H9A, &H9B, &H9B}}, {"چ"c, {&H9C, &H9C, &H9D, &H9D}},
            {"ح"c, {&H9E, &H9E, &H9F, &H9F}}, {"خ"c, {&HA0, &HA0, &HA1, &HA1}},
            {"د"c, {&HA2, &HA2, &HA2, &HA2}}, {"ذ"c, {&HA3, &HA3, &HA3, &HA3}},
            {"ر"c, {&HA4, &HA4, &HA4, &HA4}}, {"ز"c, {&HA5, &HA5, &HA5, &HA5}},
            {"ژ"c, {&HA6, &HA6, &HA6, &HA6}}, {"س"c, {&HA7, &HA7, &HA8, &HA8}},
            {"ش"c, {&HA9, &HA9, &HAA, &HAA}}, {"ص"c, {&HAB, &HAB, &HAC, &HAC}},
            {"ض"c, {&HAD, &HAD, &HAE, &HAE}}, {"ط"c, {&HAF, &HAF, &HAF, &HAF}},
            {"ظ"c, {&HE0, &HE0, &HE0, &HE0}}, {"ع"c, {&HE1, &HE2, &HE4, &HE3}},
            {"غ"c, {&HE5, &HE6, &HE8, &HE7}}, {"ف"c, {&HE9, &HE9, &HEA, &HEA}},
            {"ق"c, {&HEB, &HEB, &HEC, &HEC}}, {"ک"c, {&HED, &HED, &HEE, &HEE}},
            {"گ"c, {&HEF, &HEF, &HF0, &HF0}}, {"ل"c, {&HF1, &HF1, &HF3, &HF3}},
            {"م"c, {&HF4, &HF4, &HF5, &HF5}}, {"ن"c, {&HF6, &HF6, &HF7, &HF7}},
            {"و"c, {&HF8, &HF8, &HF8, &HF8}}, {"ه"c, {&HF9, &HF9, &HFB, &HFA}},
            {"ی"c, {&HFD, &HFC, &HFE, &HFE}}, {"ئ"c, {&HFD, &HFC, &H8E, &H8E}},
            {"ء"c, {&H8F, &H8F, &H8F, &H8F}}, {"ـ"c, {&H8B, &H8B, &H8B, &H8B}}}

        ' Letters that join to the following letter (the others join only to the preceding one).
        Private Const DualJoining As String = "بپتثجچحخسشصضطظعغفقکگلمنهیئـ"
        ' Arabic letter variants written with the Persian letter of the code page.
        Private Const FromVariants As String = "يىكأإؤةۀ"
        Private Const ToVariants As String = "ییکااوهه"
        Private Const ZeroWidthNonJoiner As Char = ChrW(&H200C)

        ''' <summary>
        ''' Iran System bytes of text: Persian letters in their joined forms, Persian digits as 0x80-0x89,
        ''' stored in visual order (right-to-left text reversed, numbers and Latin runs kept left-to-right).
        ''' </summary>
        Public Function Unicode_To_IranSystem(ByVal text As String) As List(Of Byte)
            Dim chars As New List(Of Char)
            For Each c As Char In If(text, "")
                Dim v As Integer = FromVariants.IndexOf(c)
                If v >= 0 Then c = ToVariants(v)
                ' Harakat and superscript alef carry no glyph of their own in the code page.
                If (c >= ChrW(&H64B) AndAlso c <= ChrW(&H655)) OrElse c = ChrW(&H670) Then Continue For
                chars.Add(c)
            Next

            ' Logical order: each byte with its direction, "R" (Persian), "L" (digits, Latin) or "N" (neutral).
            Dim codes As New List(Of Byte)
            Dim dirs As New List(Of Char)
            Dim i As Integer = 0
            While i < chars.Count
                Dim c As Char = chars(i)
                Dim prevJoins As Boolean = i > 0 AndAlso DualJoining.IndexOf(chars(i - 1)) >= 0
                If c = "ل"c AndAlso i + 1 < chars.Count AndAlso (chars(i + 1) = "ا"c OrElse chars(i + 1) = "آ"c) Then
                    codes.Add(&HF2) : dirs.Add("R"c)
                    i += 2
                    Continue While
                End If
                If Forms.ContainsKey(c) Then
                    Dim nextJoins As Boolean = DualJoining.IndexOf(c) >= 0 AndAlso i + 1 < chars.Count AndAlso Forms.ContainsKey(chars(i + 1)) AndAlso chars(i + 1) <> "ء"c
                    Dim form As Integer
                    If prevJoins Then
                        form = If(nextJoins, Medial, Final)
                    Else
                        form = If(nextJoins, Initial, Isolated)
                    End If
                    codes.Add(Forms(c)(form)) : dirs.Add("R"c)
                ElseIf c >= "۰"c AndAlso c <= "۹"c Then
                    codes.Add(CByte(&H80 + AscW(c) - AscW("۰"c))) : dirs.Add("L"c)
                ElseIf c >= ChrW(&H660) AndAlso c <= ChrW(&H669) Then
                    codes.Add(CByte(&H80 + AscW(c) - &H660)) : dirs.Add("L"c)
                ElseIf c = "،"c Then
                    codes.Add(&H8A) : dirs.Add("R"c)
                ElseIf c = "؟"c Then
                    codes.Add(&H8C) : dirs.Add("R"c)
                ElseIf c = "؛"c Then
                    codes.Add(AscW(";"c)) : dirs.Add("N"c)
                ElseIf c = ChrW(&HA0) Then
                    codes.Add(&HFF) : dirs.Add("N"c)
                ElseIf c = ZeroWidthNonJoiner Then
                    ' Only breaks the joining; prevJoins of the next letter looks at this character.
                ElseIf AscW(c) < &H80 Then
                    codes.Add(CByte(AscW(c))) : dirs.Add(If(Char.IsLetterOrDigit(c), "L"c, "N"c))
                Else
                    codes.Add(AscW("?"c)) : dirs.Add("N"c)
                End If
                i += 1
            End While

            ' A neutral between two left-to-right characters belongs to their run; any other is right-to-left.
            For k As Integer = 0 To dirs.Count - 1
                If dirs(k) <> "N"c Then Continue For
                Dim before As Char = "R"c, after As Char = "R"c
                For b As Integer = k - 1 To 0 Step -1
                    If dirs(b) <> "N"c Then before = dirs(b) : Exit For
                Next
                For a As Integer = k + 1 To dirs.Count - 1
                    If dirs(a) <> "N"c Then after = dirs(a) : Exit For
                Next
                If before = "L"c AndAlso after = "L"c Then
                    dirs(k) = "l"c
                Else
                    Dim m As Integer = "()[]{}<>".IndexOf(ChrW(codes(k)))
                    If m >= 0 Then codes(k) = CByte(AscW(")(][}{><"(m)))
                End If
            Next

            ' Visual order: the whole line reversed, then each left-to-right run turned back.
            codes.Reverse()
            dirs.Reverse()
            Dim start As Integer = 0
            While start < codes.Count
                If dirs(start) = "L"c OrElse dirs(start) = "l"c Then
                    Dim [end] As Integer = start
                    While [end] + 1 < codes.Count AndAlso (dirs([end] + 1) = "L"c OrElse dirs([end] + 1) = "l"c)
                        [end] += 1
                    End While
                    codes.Reverse(start, [end] - start + 1)
                    start = [end] + 1
                Else
                    start += 1
                End If
            End While
            Return codes
        End Function

    End Class

End Namespace
