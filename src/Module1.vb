' Parses FASTA-style text into the shared RNAseq table, and cuts sequences into fragments after
' each base matching a Like pattern. cutDNA2 and cutRNA each append one tab-separated row per
' fragment to Form1.strBuffer, quoting the fields and doubling any quotes inside the fragment
' text. Neither cutter clears Form1.strBuffer, so rows from successive calls pile up. Both read
' the minimum fragment length from Form1.NumericUpDown5. cutDNA2 adds the composition and two
' masses from basecomposition, which takes per-base element counts from Form1.modb and atom masses
' from the Form1.mw arrays; compleTranscript builds a reverse complement in RNA letters.
Imports System.Text

Module Module1
    ''' <summary>
    ''' Entries use second-dimension indexes 1 to RNAseq_num, and index 0 is never filled; first
    ''' index 0 holds the name and 1 holds the sequence.
    ''' </summary>
    Friend RNAseq(,) As String
    ''' <summary>
    ''' Holds the line count while readfasta runs and the final entry count once it returns.
    ''' </summary>
    Friend RNAseq_num As Integer

    'readfasta
    '//Specification.
    'Read FA sequence and put in string array RNAseq(,) and number of sequence in RNAseq_num.
    'RNAseq(x,0) contains sequence name, RNAseq(x,1) contains sequence
    '//arguments
    'str1 - FA sequence
    Public Sub readfasta(ByVal str1 As String)
        Dim str2() As String

        ' Empty input returns at once with no entries.
        If str1.Length < 1 Then
            RNAseq_num = 0
            Return
        End If

        str1 = str1.Replace("゜", "°")
        ' Turning CRLF into LF first lets a single split on LF serve both line-ending styles; any
        ' lone CR left at a line end is removed by the Trim below.
        str2 = str1.Replace(vbCrLf, vbLf).Split(vbLf)
        Dim i As Integer
        Dim l As Integer
        Dim sb As New System.Text.StringBuilder 'バッファ

        RNAseq_num = str2.Length
        ' Sized by the line count, which bounds the entries: each entry past the first needs its
        ' own header line. Example: one leading line plus 4 headers gives 5 lines and at most 5
        ' entries.
        ReDim RNAseq(1, RNAseq_num)
        l = 1 'sequence num count
        For i = 0 To RNAseq_num - 1
            str2(i) = str2(i).Replace(vbLf, "").Trim
            If str2(i).Length > 0 Then
                If str2(i).Chars(0) = ">" Then 'sequence name
                    ' A header closes the entry in progress, so the sequence lines buffered so far
                    ' are stored before l moves on. Example: ">a", "AC", "GU", ">b" stores "ACGU"
                    ' as entry 1's sequence when ">b" is reached.
                    RNAseq(1, l) = sb.ToString
                    sb.Length = 0
                    ' Text before the first header becomes its own unnamed entry 1. Without such
                    ' text, the first header reuses entry 1 and the next header starts entry 2.
                    ' Input with no header ends as one entry with no name.
                    If l = 1 Then 'first time
                        ' Entry 1 counts as used if it has sequence text or a name. A name alone
                        ' is enough, so ">a" followed at once by ">b" still gives two entries.
                        If Not String.IsNullOrEmpty(RNAseq(1, l)) OrElse RNAseq(0, l) IsNot Nothing Then 'sequence or name exsits
                            l = l + 1
                        End If
                    Else
                        l = l + 1
                    End If
                    RNAseq(0, l) = str2(i).Remove(0, 1)
                Else 'add buffer
                    sb.Append(str2(i))
                End If
            End If
        Next
        ' The last entry has no header after it, so its buffered lines are flushed here.
        RNAseq(1, l) = sb.ToString
        RNAseq_num = l
        ' Preserve keeps the filled entries and drops the unused slots above RNAseq_num; only the
        ' last dimension is resized.
        ReDim Preserve RNAseq(1, RNAseq_num)
    End Sub
    Public Sub cutDNA2(ByVal strCutBase As String, ByVal strSeq1 As String, ByVal strName As String, ByVal strand As Boolean)
        If String.IsNullOrEmpty(strSeq1) Then Return
        Dim strBuffer1 As String
        Dim i As Integer
        Dim k As Integer = 0
        Dim j As Integer = 0
        Dim n As Integer = 0
        Dim m As Integer = Convert.ToInt32(Form1.NumericUpDown5.Value)

        ' T becomes U, so a DNA or RNA input yields the same fragments and a pattern written with
        ' U also catches T.
        strSeq1 = strSeq1.ToUpper.Replace("T", "U")

        For i = 0 To strSeq1.Length - 1
            ' A fragment ends just after each character that matches the Like pattern, with the
            ' cut character kept at its end, and the last character always ends one. Example:
            ' pattern "G" on "AGCUG" gives "AG" (k = 0, j = 2) and "CUG" (k = 2, j = 5).
            If strSeq1.Chars(i) Like strCutBase Or i = strSeq1.Length - 1 Then
                j = i + 1
                strBuffer1 = strSeq1.Substring(k, j - k)
                ' Fragments shorter than the minimum write no row, yet k still advances, so later
                ' positions stay correct.
                If j - k >= m Then
                    If strand Then
                        n = k + 1
                    Else
                        ' On the other strand the start is counted from the far end: for a
                        ' length-10 sequence and k = 3, n = 7.
                        n = strSeq1.Length - k
                    End If
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(strName)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(n)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(j - k)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    ' basecomposition supplies three fields that are already quoted, so no quotes
                    ' are added around it here.
                    Form1.strBuffer.Append(basecomposition(strBuffer1))
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    strBuffer1 = strBuffer1.Replace("""", """""")
                    Form1.strBuffer.Append(strBuffer1)
                    Form1.strBuffer.AppendLine(""""c)
                End If
                k = j
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the composition text and the two masses as three tab-separated fields. Empty input
    ''' gives unquoted fields with 0 masses; any other input gives three quoted fields.
    ''' </summary>
    Public Function basecomposition(ByVal str1 As String) As String
        Dim result(2) As String
        Dim seqleng As Integer = str1.Length
        Dim ib As Integer
        Dim composition As String = ""
        Dim tempnum(210) As Integer
        Dim tempC As Integer
        Dim tempH As Integer
        Dim tempN As Integer
        Dim tempO As Integer
        Dim tempP As Integer
        Dim tempS As Integer
        Dim tempSe As Integer
        Dim numofcol As Integer = 0

        If seqleng = 0 Then
            result(0) = ""
            result(1) = 0
            result(2) = 0
            Return result(0) & vbTab & result(1) & vbTab & result(2)
        Else
            ' Each letter is counted by removing it and measuring how much shorter the string got.
            ' Example: "AGCUG" gives A1, C1, G2, U1. Characters other than A, C, G and U are never
            ' counted.
            str1 = str1.Replace("A", "")
            tempnum(201) = seqleng - str1.Length
            seqleng = str1.Length
            str1 = str1.Replace("C", "")
            tempnum(202) = seqleng - str1.Length
            seqleng = str1.Length
            str1 = str1.Replace("G", "")
            tempnum(203) = seqleng - str1.Length
            seqleng = str1.Length
            str1 = str1.Replace("U", "")
            tempnum(205) = seqleng - str1.Length
            seqleng = str1.Length

            ' Letters with a zero count are left out, so "GG" gives just "G2".
            If tempnum(201) <> 0 Then
                composition = composition & "A" & tempnum(201)
            End If
            If tempnum(202) <> 0 Then
                composition = composition & "C" & tempnum(202)
            End If
            If tempnum(203) <> 0 Then
                composition = composition & "G" & tempnum(203)
            End If
            If tempnum(205) <> 0 Then
                composition = composition & "U" & tempnum(205)
            End If

            result(0) = composition

            ib = 201
            Do
                ' For ib = 201, 202, 203 and 205, the offset ib - 200 is 1, 2, 3 or 5, added to
                ' Form1.numofmod to pick the Form1.modb entry for A, C, G or U. Each entry's
                ' element counts are multiplied by that base's count.
                tempC = tempC + Form1.modb(Form1.numofmod + ib - 200).eleC * tempnum(ib)
                tempH = tempH + Form1.modb(Form1.numofmod + ib - 200).eleH * tempnum(ib)
                tempN = tempN + Form1.modb(Form1.numofmod + ib - 200).eleN * tempnum(ib)
                tempO = tempO + Form1.modb(Form1.numofmod + ib - 200).eleO * tempnum(ib)
                tempP = tempP + Form1.modb(Form1.numofmod + ib - 200).eleP * tempnum(ib)
                tempS = tempS + Form1.modb(Form1.numofmod + ib - 200).eleS * tempnum(ib)
                tempSe = tempSe + Form1.modb(Form1.numofmod + ib - 200).eleSe * tempnum(ib)
                numofcol = numofcol + tempnum(ib)
                ib += 1
            Loop While ib <= 203

            ib = 205
            Do
                tempC = tempC + Form1.modb(Form1.numofmod + ib - 200).eleC * tempnum(ib)
                tempH = tempH + Form1.modb(Form1.numofmod + ib - 200).eleH * tempnum(ib)
                tempN = tempN + Form1.modb(Form1.numofmod + ib - 200).eleN * tempnum(ib)
                tempO = tempO + Form1.modb(Form1.numofmod + ib - 200).eleO * tempnum(ib)
                tempP = tempP + Form1.modb(Form1.numofmod + ib - 200).eleP * tempnum(ib)
                tempS = tempS + Form1.modb(Form1.numofmod + ib - 200).eleS * tempnum(ib)
                tempSe = tempSe + Form1.modb(Form1.numofmod + ib - 200).eleSe * tempnum(ib)
                numofcol = numofcol + tempnum(ib)
                ib += 1
            Loop While ib <= 205

            ' Each of the numofcol - 1 joins between counted bases adds one H less, two more O and
            ' one more P; the lines after add one more H, three O and one P. Example: 5 bases
            ' change H by -4 + 1, O by 8 + 3 and P by 4 + 1.
            tempH = tempH + -1 * (numofcol - 1)
            ' When no A, C, G or U was counted, numofcol - 1 is -1, so the totals move by H +2, O
            ' +1 and P 0 with an empty composition.
            tempO = tempO + 2 * (numofcol - 1)
            tempP = tempP + (numofcol - 1)
            tempH = tempH + 1
            tempO = tempO + 3
            tempP = tempP + 1

            Dim massMono As Decimal
            Dim massAve As Decimal

            ' Column 0 of each Form1.mw array is used for massMono here and column 1 for massAve
            ' below.
            massMono = Form1.mwC(0) * tempC
            massMono = massMono + Form1.mwH(0) * tempH
            massMono = massMono + Form1.mwN(0) * tempN
            massMono = massMono + Form1.mwO(0) * tempO
            massMono = massMono + Form1.mwP(0) * tempP
            massMono = massMono + Form1.mwS(0) * tempS
            massMono = massMono + Form1.mwSe(0) * tempSe

            massAve = Form1.mwC(1) * tempC
            massAve = massAve + Form1.mwH(1) * tempH
            massAve = massAve + Form1.mwN(1) * tempN
            massAve = massAve + Form1.mwO(1) * tempO
            massAve = massAve + Form1.mwP(1) * tempP
            massAve = massAve + Form1.mwS(1) * tempS
            massAve = massAve + Form1.mwSe(1) * tempSe

            result(1) = massMono
            result(2) = massAve

            Return """" & result(0) & """" & vbTab & """" & result(1) & """" & vbTab & """" & result(2) & """"
        End If
    End Function
    Public Function compleTranscript(ByVal str1 As String) As String
        If String.IsNullOrEmpty(str1) Then Return ""
        ' A, U, G and C are swapped through the placeholders 1, 2 and 3 so no letter is
        ' overwritten twice. Example: "ATGC" reversed is "CGTA", then "CGUA", then "GCAU".
        compleTranscript = StrReverse(str1).ToUpper.Replace("T", "U")
        compleTranscript = compleTranscript.Replace("A", "1").Replace("U", "2").Replace("G", "3").Replace("C", "G")
        compleTranscript = compleTranscript.Replace("1", "U").Replace("2", "A").Replace("3", "C")
    End Function
    ''' <summary>
    ''' Unlike cutDNA2, the letters are only uppercased, with no T-to-U change. Each row gives the
    ''' name, start and end flags, the 1-based first and last positions, and the fragment.
    ''' </summary>
    Public Sub cutRNA(ByVal strCutBase As String, ByVal strSeq1 As String, ByVal strName As String, ByVal bKakko As Boolean)
        If String.IsNullOrEmpty(strSeq1) Then Return
        Dim strBuffer1, strBuffer2 As String
        Dim i, j, k, l, L0, L1 As Integer
        Dim m As Integer = Convert.ToInt32(Form1.NumericUpDown5.Value)

        strBuffer1 = ""
        strBuffer2 = ""
        k = 0
        j = 0
        l = 0
        strSeq1 = strSeq1.ToUpper
        For i = 0 To strSeq1.Length - 1
            ' When bKakko is set, a "]" also ends a fragment, whatever the pattern is.
            If strSeq1.Chars(i) Like strCutBase Or i = strSeq1.Length - 1 Or (bKakko And strSeq1.Chars(i) = "]") Then
                k = i + 1
                strBuffer1 = strSeq1.Substring(j, k - j)
                ' Example with pattern "G" and minimum 1 on "AGCUG": "AG" gives the row 1, 0, 1, 2
                ' and "CUG" gives 0, 1, 3, 5.
                If k - j >= m Then
                    ' L0 is 1 only for a fragment at the very start of the sequence, and L1 only
                    ' for one reaching its end.
                    If j = 0 Then
                        L0 = 1
                    Else
                        L0 = 0
                    End If
                    If k = strSeq1.Length Then
                        L1 = 1
                    Else
                        L1 = 0
                    End If
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(strName)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(L0)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(L1)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(j + 1)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(k)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(strBuffer1.Replace("""", """"""))
                    Form1.strBuffer.AppendLine(""""c)
                End If
                'add duplex
                If Form1.CheckBox6.Checked AndAlso k - l >= m AndAlso j > l Then
                    ' The duplex row joins the previous fragment to this one, from l + 1 to k. It
                    ' reuses this fragment's L1, which is set here too when this fragment was too
                    ' short to be written. j > l skips the first fragment. The previous fragment is
                    ' joined even if it was too short to be written.
                    If l = 0 Then
                        ' Continuing that example, the duplex row for "AGCUG" is 1, 1, 1, 5,
                        ' because l is 0.
                        L0 = 1
                    Else
                        L0 = 0
                    End If
                    If k = strSeq1.Length Then L1 = 1
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(strName)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(L0)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(L1)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(l + 1)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(k)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append(vbTab)
                    Form1.strBuffer.Append(""""c)
                    Form1.strBuffer.Append((strBuffer2 & strBuffer1).Replace("""", """"""))
                    Form1.strBuffer.AppendLine(""""c)
                End If
                ' l and strBuffer2 keep the previous fragment's start and text for the next duplex
                ' row, and they move on even when no row was written.
                l = j
                j = k
                strBuffer2 = strBuffer1
            End If
        Next
    End Sub
End Module
