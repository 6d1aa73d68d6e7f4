' Builds a Windows form of nucleic-acid sequence tools that share one table of modified-base
' symbols, loaded from modlist.txt when the form loads. Multi-line text boxes are split into
' lines, and each line goes to a per-line routine that appends its result to an output box or to
' the shared strBuffer. These routines give base composition with elemental formula and
' monoisotopic and average mass, a variant that treats uppercase and lowercase letters as
' different residues, reverse complement, conversion back to unmodified bases, U/T swaps and
' subsequence extraction. The mass and conversion routines read modb and numofmod, so the Load
' handler must have filled them before any button runs. The digest and complement pages pass their
' text to readfasta and then read each record's name and sequence back from RNAseq(0, i) and
' RNAseq(1, i).
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' The modlist.txt table, 1-based; rows numofmod + 1 to numofmod + 5 are A, C, G, T and U.
    Friend modb() As modbase
    ''' <summary>
    ''' Count of modified-base rows: the number of data rows read minus five, so rows 1 to numofmod
    ''' are modifications and rows numofmod + 1 to numofmod + 5 hold the natural bases. Every symbol
    ''' lookup loop stops at numofmod, so the natural-base rows are never matched against input
    ''' symbols.
    ''' </summary>
    Friend numofmod As Integer
    ''' <summary>
    ''' Shared output buffer: element_button and digest_button reset it and write a header row,
    ''' Conv1toelement appends one row per call, and the finished text is copied into that page's
    ''' output box.
    ''' </summary>
    Friend strBuffer As New StringBuilder
    ' Element masses: index 0 monoisotopic, index 1 average.
    Friend mwC() As Decimal = {12D, 12.0107D}
    Friend mwH() As Decimal = {1.00782503207D, 1.00794D}
    Friend mwN() As Decimal = {14.0030740048D, 14.0067D}
    Friend mwO() As Decimal = {15.99491461956D, 15.9994D}
    Friend mwP() As Decimal = {30.97376163D, 30.973762D}
    Friend mwS() As Decimal = {31.97207100D, 32.065D}
    Friend mwSe() As Decimal = {79.9165213D, 78.96D}

    ''' <summary>
    ''' Restores the mode that mode_change saved in My.Settings, enabling CheckBox5 only with
    ''' RadioButton14 and CheckBox6 only with RadioButton15, then loads modlist.txt into modb and
    ''' builds the listing for Dialog1.
    ''' </summary>
    Private Sub first(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If My.Settings.checkedradio Then
            RadioButton14.Checked = True
            RadioButton15.Checked = False
            CheckBox5.Enabled = True
            CheckBox6.Enabled = False
        Else
            RadioButton14.Checked = False
            RadioButton15.Checked = True
            CheckBox5.Enabled = False
            CheckBox6.Enabled = True
        End If

        ' k is the next 1-based row index; after the loop it is one past the last stored row.
        Dim k As Integer = 1

        TextBox2.Clear()

        ' modlist loading
        Dim sb As StringBuilder = New StringBuilder

        'modlist.file open
        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
            "modlist.txt", System.Text.Encoding.GetEncoding("utf-16"))

            ' The path is relative, so the file is looked for in the process's current directory
            ' and read as UTF-16; fields are tab-separated and may be quoted.
            parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            parser.SetDelimiters(vbTab)
            parser.HasFieldsEnclosedInQuotes = True

            While (Not parser.EndOfData)
                Try
                    Dim field() As String = parser.ReadFields()
                    ' Grows the array by one element per row and keeps the earlier rows; index 0
                    ' is never filled.
                    ReDim Preserve modb(k)

                    ' Field order is fixed at 19 columns, from the row number in column 0 to the
                    ' complementary-probe symbol in column 18.
                    modb(k).number = CInt(field(0))
                    modb(k).name = field(1)
                    modb(k).tradexp = field(2)
                    modb(k).CAname = field(3)
                    modb(k).CASnum = field(4)
                    modb(k).mass = CDec(field(5))
                    modb(k).elem = field(6)
                    modb(k).exactmono = CDec(field(7))
                    modb(k).exactave = CDec(field(8))
                    ' CChar keeps only the first character of the symbol field, and that character
                    ' is what every per-line routine compares input characters against.
                    modb(k).chr1 = CChar(field(9))
                    modb(k).eleC = CInt(field(10))
                    modb(k).eleH = CInt(field(11))
                    modb(k).eleN = CInt(field(12))
                    modb(k).eleO = CInt(field(13))
                    modb(k).eleP = CInt(field(14))
                    modb(k).eleS = CInt(field(15))
                    modb(k).eleSe = CInt(field(16))
                    modb(k).unmodified = field(17)
                    modb(k).comple_probe = field(18)

                    ' Str puts a leading space before a positive number. Rows whose symbol is the
                    ' null character are listed without a symbol column.
                    sb.Append(Str(modb(k).number) + " " + modb(k).tradexp)

                    If modb(k).chr1 = vbNullChar Then
                        sb.AppendLine()
                    Else
                        sb.AppendLine(" " + modb(k).chr1)
                    End If

                    k += 1
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A malformed line is not stored and k is not advanced, so the next good row
                    ' takes its index.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
            ' The total includes the five natural-base rows. Example: 25 rows read leave k at 26,
            ' so the listing shows 25 and numofmod becomes 20, with A to U in rows 21 to 25. The
            ' file needs at least five rows, ending in A, C, G, T and U in that order.
            sb.Append("合計 " + Str(k - 1) + "個")
            Dialog1.TextBox1.Text = sb.ToString
            numofmod = k - 6

        End Using
        'modlist.file closed
    End Sub

    ''' <summary>
    ''' Clears strBuffer, writes the header and runs Conv1toelement on every TextBox3 line, so
    ''' TextBox4 gets one row per input line, blank lines included. Button2 also triggers
    ''' LNAmass_button, so one click fills both TextBox4 and TextBox9.
    ''' </summary>
    Private Sub element_button(sender As Object, e As System.EventArgs) Handles Button2.Click
        Dim j As Integer
        TextBox4.Clear()

        strBuffer.Length = 0
        strBuffer.AppendLine("No.	Base comp.	element	mono	average")

        ' Uppercasing makes lowercase bases count as A, C, G, T or U here, and modlist symbols can
        ' only match in their uppercase form. Spaces and dashes are dropped and '゜' becomes '°'
        ' before lookup. Splitting on LF after turning CRLF into LF gives one entry per line.
        Dim linesB() As String = TextBox3.Text.ToUpper.Replace(" ", "").Replace("-", "").Replace("゜", "°").Replace(vbCrLf, vbLf).Split(vbLf)

        For j = 0 To linesB.Length - 1

            linesB(j).Replace(vbLf, "")
            Conv1toelement(linesB(j), j)

        Next

        TextBox4.Text = strBuffer.ToString

    End Sub

    ''' <summary>
    ''' Appends one tab-separated row for one line: row number, base composition, elemental formula,
    ''' monoisotopic mass and average mass. eleC counts residues: slots 201 to 205 hold A, C, G, T
    ''' and U, and lower slots hold modified bases by modlist number, so the numbers in use must
    ''' stay below 201 to avoid colliding with the natural-base slots.
    ''' </summary>
    Public Sub Conv1toelement(ByVal str1 As String, ByVal k As Integer)

        Dim i As Integer        'counter for genes
        Dim j As Integer        'counter for modifications
        Dim m As Integer        'temporary counter for base length
        Dim int_trim As Integer
        Dim blockP As Boolean = False
        Dim eleC(210) As Integer
        Dim eleCC As Integer
        Dim eleH As Integer
        Dim eleN As Integer
        Dim eleO As Integer
        Dim eleP As Integer
        Dim eleS As Integer
        Dim eleSe As Integer
        Dim num As Integer = 0
        Dim basesum As Integer = 0
        Dim lengthSS As Integer

        'when "removing S from 5' end is is checked
        int_trim = CInt(NumericUpDown4.Value)
        ' Drops the last int_trim characters of the line, and a line no longer than int_trim
        ' becomes empty. Example: 'ACGUA' with 2 gives 'ACG'.
        If int_trim > 0 Then
            If str1.Length > int_trim Then
                str1 = str1.Remove(str1.Length - int_trim)
            Else
                str1 = ""
            End If
        End If

        'zero length? back to start
        If str1.Length = 0 Then
            ' An empty line still writes an empty row, so the output rows stay aligned with the
            ' input lines.
            strBuffer.AppendLine("")
            Exit Sub
        End If

        m = str1.Length

        'module metal for unmodified mRNA
        'removing A,C,G,T(,U)
        lengthSS = str1.Length
        str1 = str1.Replace("A", "")
        ' Each count is the length lost by removing that letter. Example: 'AACGX' loses two
        ' characters to the A removal, so eleC(201) = 2, and after C, G, T and U are removed only
        ' 'X' is left for the modlist lookup.
        eleC(201) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("C", "")
        eleC(202) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("G", "")
        eleC(203) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("T", "")
        eleC(204) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("U", "")
        eleC(205) = lengthSS - str1.Length

        ' NumericUpDown3 adds that many extra residues to A when ComboBox1 reads 'A', and to U for
        ' any other text. They enter the formula and the mass like typed residues.
        If NumericUpDown3.Value > 0 Then
            If ComboBox1.Text = "A" Then
                eleC(201) += CInt(NumericUpDown3.Value)
            Else
                eleC(205) += CInt(NumericUpDown3.Value)
            End If
        End If

        ' Each leftover character is matched against the modlist symbols in row order, and the
        ' first hit counts. The count is stored under that row's number field, while the loops
        ' below read counts by row index, so a row's number must equal its position in the file.
        If str1.Length > 0 Then
            For i = 0 To str1.Length - 1
                For j = 1 To numofmod
                    If str1(i) = modb(j).chr1 Then
                        eleC(modb(j).number) += 1
                        blockP = True
                        Exit For
                    End If
                Next
                ' An unmatched character is counted in num and reported unless CheckBox2 is
                ' checked; it adds nothing to the composition or the mass.
                If blockP = False Then
                    num += 1
                    If CheckBox2.Checked = False Then
                        MsgBox("未定義の文字 " + str1(i))
                    End If
                End If
                blockP = False
            Next
        End If

        ' writing the components
        strBuffer.Append(CStr(k + 1) + vbTab)
        ' Composition lists the natural bases in A, C, G, T, U order, each only when nonzero,
        ' followed by the modlist abbreviations in row order.
        If eleC(201) <> 0 Then strBuffer.Append("A" + CStr(eleC(201)))
        If eleC(202) <> 0 Then strBuffer.Append("C" + CStr(eleC(202)))
        If eleC(203) <> 0 Then strBuffer.Append("G" + CStr(eleC(203)))
        If eleC(204) <> 0 Then strBuffer.Append("T" + CStr(eleC(204)))
        If eleC(205) <> 0 Then strBuffer.Append("U" + CStr(eleC(205)))
        For j = 1 To numofmod
            If eleC(j) <> 0 Then strBuffer.Append(modb(j).tradexp + CStr(eleC(j)))
        Next j

        ' Rows numofmod + 1 to numofmod + 5 supply the atoms of A, C, G, T and U, with i - 200
        ' mapping slots 201 to 205 onto offsets 1 to 5. basesum totals all residues, including the
        ' extras from NumericUpDown3.
        For i = 201 To 205
            eleCC += modb(numofmod + i - 200).eleC * eleC(i)
            eleH += modb(numofmod + i - 200).eleH * eleC(i)
            eleN += modb(numofmod + i - 200).eleN * eleC(i)
            eleO += modb(numofmod + i - 200).eleO * eleC(i)
            eleP += modb(numofmod + i - 200).eleP * eleC(i)
            eleS += modb(numofmod + i - 200).eleS * eleC(i)
            eleSe += modb(numofmod + i - 200).eleSe * eleC(i)
            basesum += eleC(i)
        Next

        For j = 1 To numofmod
            eleCC += modb(j).eleC * eleC(j)
            eleH += modb(j).eleH * eleC(j)
            eleN += modb(j).eleN * eleC(j)
            eleO += modb(j).eleO * eleC(j)
            eleP += modb(j).eleP * eleC(j)
            eleS += modb(j).eleS * eleC(j)
            eleSe += modb(j).eleSe * eleC(j)
            basesum += eleC(j)
        Next

        ' With ComboBox2 on its second entry, each residue loses one O.
        If ComboBox2.SelectedIndex = 1 Then eleO -= basesum
        ' Joining basesum residues uses basesum - 1 links, and each link adds H3PO4 and removes
        ' two H2O, a net H -1, O +2, P +1. Example: 3 residues give H -2, O +4, P +2, while a
        ' single residue gets no change.
        eleH += -1 * (basesum - 1)
        eleO += 2 * (basesum - 1)
        eleP += basesum - 1

        'H、RED
        Dim phosphate As Integer = 0
        Dim water As Integer = 0
        If RadioButton4.Checked = True Then
            phosphate += 1
            water += 1
        End If
        If RadioButton6.Checked = True Then
            phosphate += 1
            water += 1
        ElseIf RadioButton7.Checked = True Then
            phosphate += 1
            water += 2
        End If

        ' Each phosphate adds H3PO4 and each water removes H2O. With one of RadioButton4 or
        ' RadioButton6 checked, phosphate = water = 1, giving H +1, O +3, P +1. RadioButton7 gives
        ' phosphate = 1, water = 2, so H -1, O +2, P +1.
        eleH += phosphate * 3 - water * 2
        eleO += phosphate * 4 - water
        eleP += phosphate
        ' C, H, N and O are always written, even at zero; P, S and Se only when positive.
        strBuffer.Append(vbTab + "C" + CStr(eleCC) + "H" + CStr(eleH) + "N" + CStr(eleN) + "O" + CStr(eleO))

        If eleP > 0 Then strBuffer.Append("P" + CStr(eleP))
        If eleS > 0 Then strBuffer.Append("S" + CStr(eleS))
        If eleSe > 0 Then strBuffer.Append("Se" + CStr(eleSe))

        ' Index 0 of each element array gives the monoisotopic sum and index 1 the average sum.
        ' Decimal arithmetic keeps the listed digits without binary rounding.
        Dim massMono As Decimal = mwC(0) * eleCC + mwH(0) * eleH + mwN(0) * eleN + mwO(0) * eleO + mwP(0) * eleP + mwS(0) * eleS + mwSe(0) * eleSe
        Dim massAve As Decimal = mwC(1) * eleCC + mwH(1) * eleH + mwN(1) * eleN + mwO(1) * eleO + mwP(1) * eleP + mwS(1) * eleS + mwSe(1) * eleSe

        strBuffer.AppendLine(vbTab + CStr(massMono) + vbTab + CStr(massAve))

    End Sub

    ''' <summary>
    ''' Runs on Button14, and on Button2 together with element_button. Writes a header into TextBox9
    ''' and runs LNAmass on each line of TextBox8, labelling the rows LNA when RadioButton10 is
    ''' checked and ENA otherwise.
    ''' </summary>
    Private Sub LNAmass_button(sender As Object, e As System.EventArgs) Handles Button2.Click, Button14.Click
        Dim j As Integer
        Dim strbasetype As String


        If RadioButton10.Checked Then
            strbasetype = "LNA"
        Else
            strbasetype = "ENA"
        End If

        TextBox9.Text = "No.	Base comp.	" + strbasetype + "	element	mono	average" + vbCrLf

        ' Nothing is uppercased here, because LNAmass counts uppercase and lowercase letters as
        ' different residue kinds.
        Dim linesC() As String = TextBox8.Text.Replace(" ", "").Replace("-", "").Replace("゜", "°").Replace(vbCrLf, vbLf).Split(vbLf)

        For j = 0 To linesC.Length - 1

            linesC(j).Replace(vbLf, "")
            Call LNAmass(linesC(j), j, strbasetype)

        Next

    End Sub

    ''' <summary>
    ''' Appends one row to TextBox9 for one line: composition, the uppercase residue count labelled
    ''' with the base type, elemental formula and masses. Every residue takes its atoms from the
    ''' natural-base rows of the modlist, and uppercase residues then get extra atoms; modified-base
    ''' symbols are not looked up, and no terminal phosphate option applies.
    ''' </summary>
    Public Sub LNAmass(ByVal str1 As String, ByVal k As Integer, ByVal sBasetype As String)

        Dim i As Integer        'counter
        Dim strbuf As String = "" 'buffer
        Dim lengthSS As Integer
        Dim eleC(210) As Integer
        Dim lenT As Integer
        Dim Ccount As Integer
        Dim eleCC As Integer
        Dim eleH As Integer
        Dim eleN As Integer
        Dim eleO As Integer
        Dim eleP As Integer
        Dim eleS As Integer
        Dim eleSe As Integer
        Dim basesum As Integer = 0

        ' An empty line gives an empty row to keep the output aligned with the input.
        If str1.Length = 0 Then
            TextBox9.Text += vbCrLf
            Exit Sub
        End If

        lengthSS = str1.Length
        str1 = str1.Replace("A", "")
        eleC(201) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("C", "")
        eleC(202) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("G", "")
        eleC(203) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("T", "")
        eleC(204) = lengthSS - str1.Length

        lengthSS = str1.Length
        str1 = str1.Replace("U", "")
        eleC(205) = lengthSS - str1.Length

        ' lenT counts the uppercase residues and Ccount the uppercase C. Both are taken before the
        ' lowercase letters are folded in, and they drive the atom additions below.
        lenT = eleC(201) + eleC(202) + eleC(203) + eleC(204) + eleC(205)
        Ccount = eleC(202)

        'module for LNA

        lengthSS = str1.Length
        ' Lowercase a, c, g, t and u go to slots 206 to 210 and are listed separately in the
        ' composition.
        str1 = str1.Replace("a", "")
        eleC(206) = lengthSS - str1.Length
        lengthSS = str1.Length
        str1 = str1.Replace("c", "")
        eleC(207) = lengthSS - str1.Length
        lengthSS = str1.Length
        str1 = str1.Replace("g", "")
        eleC(208) = lengthSS - str1.Length
        lengthSS = str1.Length
        str1 = str1.Replace("t", "")
        eleC(209) = lengthSS - str1.Length
        lengthSS = str1.Length
        str1 = str1.Replace("u", "")
        eleC(210) = lengthSS - str1.Length

        ' Any character left over turns the row into a plain message with no formula or mass, and
        ' no dialog is shown.
        If str1.Length > 0 Then
            TextBox9.Text += CStr(k + 1) + " undefined character" + vbCrLf
            Exit Sub
        End If

        strbuf += CStr(k + 1) + vbTab
        If eleC(201) <> 0 Then strbuf += "A" + CStr(eleC(201))
        If eleC(202) <> 0 Then strbuf += "C" + CStr(eleC(202))
        If eleC(203) <> 0 Then strbuf += "G" + CStr(eleC(203))
        If eleC(204) <> 0 Then strbuf += "T" + CStr(eleC(204))
        If eleC(205) <> 0 Then strbuf += "U" + CStr(eleC(205))
        'LNA writing
        If eleC(206) <> 0 Then strbuf += "a" + CStr(eleC(206))
        If eleC(207) <> 0 Then strbuf += "c" + CStr(eleC(207))
        If eleC(208) <> 0 Then strbuf += "g" + CStr(eleC(208))
        If eleC(209) <> 0 Then strbuf += "t" + CStr(eleC(209))
        If eleC(210) <> 0 Then strbuf += "u" + CStr(eleC(210))

        ' The second column is the base type followed by lenT, for example 'LNA2'.
        strbuf += vbTab & sBasetype & CStr(lenT)

        ' Lowercase counts are folded into the uppercase slots, so both kinds take their atoms
        ' from the natural-base rows.
        eleC(201) += eleC(206)
        eleC(202) += eleC(207)
        eleC(203) += eleC(208)
        eleC(204) += eleC(209)
        eleC(205) += eleC(210)

        For i = 201 To 205
            eleCC += modb(numofmod + i - 200).eleC * eleC(i)
            eleH += modb(numofmod + i - 200).eleH * eleC(i)
            eleN += modb(numofmod + i - 200).eleN * eleC(i)
            eleO += modb(numofmod + i - 200).eleO * eleC(i)
            eleP += modb(numofmod + i - 200).eleP * eleC(i)
            eleS += modb(numofmod + i - 200).eleS * eleC(i)
            eleSe += modb(numofmod + i - 200).eleSe * eleC(i)
            basesum += eleC(i)
        Next

        ' Every residue loses one O. Each uppercase residue then gains one C and one O, ENA adds
        ' one more C and two H per uppercase residue, and each uppercase C gains one C and two H.
        eleO -= basesum
        eleCC += lenT
        eleO += lenT
        If sBasetype = "ENA" Then
            eleCC += lenT
            eleH += lenT * 2
        End If
        eleCC += Ccount
        eleH += Ccount * 2

        ' Example: 'AGc' with LNA has lenT = 2, Ccount = 0 and basesum = 3. On top of the summed
        ' base rows this gives C +2, O -3 +2 +4 = +3, H -2 and P +2.
        eleH += -1 * (basesum - 1)
        eleO += 2 * (basesum - 1)
        eleP += basesum - 1

        strbuf += vbTab + "C" + CStr(eleCC) + "H" + CStr(eleH) + "N" + CStr(eleN) + "O" + CStr(eleO)

        If eleP > 0 Then strbuf += "P" + CStr(eleP)
        If eleS > 0 Then strbuf += "S" + CStr(eleS)
        If eleSe > 0 Then strbuf += "Se" + CStr(eleSe)

        Dim massMono As Decimal = mwC(0) * eleCC + mwH(0) * eleH + mwN(0) * eleN + mwO(0) * eleO + mwP(0) * eleP + mwS(0) * eleS + mwSe(0) * eleSe
        Dim massAve As Decimal = mwC(1) * eleCC + mwH(1) * eleH + mwN(1) * eleN + mwO(1) * eleO + mwP(1) * eleP + mwS(1) * eleS + mwSe(1) * eleSe

        strbuf += vbTab + CStr(massMono) + vbTab + CStr(massAve) + vbCrLf

        TextBox9.Text += strbuf

    End Sub

    Private Sub space_rem(sender As Object, e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = TextBox1.Text.Replace(" ", "")
    End Sub

    ''' <summary>
    ''' Removes every line break, joining all lines of TextBox1 into one.
    ''' </summary>
    Private Sub crlf_rem(sender As Object, e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = TextBox1.Text.Replace(vbCrLf, "").Replace(vbLf, "")
    End Sub

    ''' <summary>
    ''' Writes the reverse complement of each trimmed TextBox1 line to TextBox2, one output line per
    ''' input line.
    ''' </summary>
    Private Sub complement_1(sender As Object, e As System.EventArgs) Handles Button5.Click
        Dim linesC() As String
        Dim j As Integer

        TextBox2.Clear()

        linesC = TextBox1.Text.Replace("゜", "°").Replace(vbCrLf, vbLf).Split(vbLf)

        For j = 0 To linesC.Length - 1

            linesC(j) = linesC(j).Replace(vbLf, "").Trim
            Call complement(linesC(j), j)

        Next
    End Sub

    ''' <summary>
    ''' Reads the line from its last character to its first and appends the complement of each, so
    ''' the result is the reverse complement in RNA letters, with T and U both pairing with A.
    ''' Example: 'ATGC' is read as C, G, T, A and gives 'GCAU'.
    ''' </summary>
    Private Sub complement(ByVal str1 As String, ByVal k As Integer)
        Dim strbuf As String = "" 'buffer
        Dim i As Integer        'counter
        Dim j As Integer
        Dim chr2 As Char
        Dim blockP As Boolean = False

        If str1.Length = 0 Then
            TextBox2.Text += vbCrLf
            Exit Sub
        End If

        ' With CheckBox3 checked, a line starting with '>' is copied unchanged and dashes are
        ' kept, so they pass through as '-'. Otherwise dashes are removed and a '>' line is
        ' processed as sequence.
        If CheckBox3.Checked Then
            If str1(0) = ">"c Then
                TextBox2.Text += str1 + vbCrLf
                Exit Sub
            End If
            str1 = str1.ToUpper.Replace(" ", "")
        Else
            str1 = str1.ToUpper.Replace(" ", "").Replace("-", "")
        End If

        For i = str1.Length - 1 To 0 Step -1
            Select Case str1(i)
                Case "A"c
                    chr2 = "U"c : blockP = True
                Case "U"c
                    chr2 = "A"c : blockP = True
                Case "T"c
                    chr2 = "A"c : blockP = True
                Case "G"c
                    chr2 = "C"c : blockP = True
                Case "C"c
                    chr2 = "G"c : blockP = True
                Case "-"c
                    chr2 = "-"c : blockP = True
                Case Else
                    ' CheckBox4 adds five symbol mappings that take priority over the modlist, and
                    ' a hit leaves the Select before the lookup. With CheckBox4 unchecked these
                    ' symbols, N included, go to the modlist lookup instead.
                    If CheckBox4.Checked Then
                        Select Case str1(i)
                            Case "."c
                                chr2 = "N"c : blockP = True
                            Case "H"c
                                chr2 = "U"c : blockP = True
                            Case "<"c
                                chr2 = "G"c : blockP = True
                            Case ";"c
                                chr2 = "C"c : blockP = True
                            Case "N"c
                                chr2 = "A"c : blockP = True
                        End Select
                        If blockP Then Exit Select
                    End If
                    ' A modlist symbol maps to the first character of its comple_probe field.
                    ' Because the line was uppercased, only symbols that uppercasing leaves
                    ' unchanged can match.
                    For j = 1 To numofmod
                        If str1(i) = modb(j).chr1 Then
                            chr2 = CChar(modb(j).comple_probe) : blockP = True
                            Exit For
                        End If
                    Next
                    ' An unknown character is copied unchanged. Unless CheckBox1 is checked, a
                    ' dialog reports it with its 1-based position counted from the start of the
                    ' cleaned line, not from the reversed output.
                    If blockP = False Then
                        If CheckBox1.Checked = False Then
                            MsgBox("未定義の文字: " + Str(i + 1) + "文字目 " + str1(i))
                        End If
                    End If
            End Select
            If blockP Then
                strbuf += chr2
                chr2 = vbNullChar
            Else
                strbuf += str1(i)
            End If
            blockP = False
        Next
        TextBox2.Text += strbuf + vbCrLf
    End Sub

    Private Sub unmodify_1(sender As Object, e As System.EventArgs) Handles Button6.Click
        Dim linesC() As String
        Dim j As Integer

        TextBox2.Clear()

        linesC = TextBox1.Text.Replace("゜", "°").Replace(vbCrLf, vbLf).Split(vbLf)

        For j = 0 To linesC.Length - 1

            linesC(j) = linesC(j).Replace(vbLf, "").Trim
            Call unmodify(linesC(j), j)

        Next
    End Sub

    ''' <summary>
    ''' Handles lines like complement but reads them forward and puts each residue's unmodified form
    ''' in place: T becomes U, while A, C, G, U and '-' stay. CheckBox4 symbols map to their own
    ''' bases, and modlist symbols map to the first character of their unmodified field. Example:
    ''' 'ATG' gives 'AUG'.
    ''' </summary>
    Private Sub unmodify(ByVal str1 As String, ByVal k As Integer)
        Dim strbuf As String = "" 'buffer
        Dim i As Integer        'counter
        Dim j As Integer
        Dim chr2 As Char
        Dim blockP As Boolean = False

        If str1.Length = 0 Then
            TextBox2.Text += vbCrLf
            Exit Sub
        End If

        If CheckBox3.Checked Then
            If str1(0) = ">"c Then
                TextBox2.Text += str1 + vbCrLf
                Exit Sub
            End If
            str1 = str1.ToUpper.Replace(" ", "")
        Else
            str1 = str1.ToUpper.Replace(" ", "").Replace("-", "")
        End If

        For i = 0 To str1.Length - 1
            Select Case str1(i)
                Case "A"c
                    chr2 = "A"c : blockP = True
                Case "U"c
                    chr2 = "U"c : blockP = True
                Case "T"c
                    chr2 = "U"c : blockP = True
                Case "G"c
                    chr2 = "G"c : blockP = True
                Case "C"c
                    chr2 = "C"c : blockP = True
                Case "-"c
                    chr2 = "-"c : blockP = True
                Case Else
                    If CheckBox4.Checked Then
                        Select Case str1(i)
                            Case "."c
                                chr2 = "N"c : blockP = True
                            Case "H"c
                                chr2 = "A"c : blockP = True
                            Case "<"c
                                chr2 = "C"c : blockP = True
                            Case ";"c
                                chr2 = "G"c : blockP = True
                            Case "N"c
                                chr2 = "U"c : blockP = True
                        End Select
                        If blockP Then Exit Select
                    End If

                    For j = 1 To numofmod
                        If str1(i) = modb(j).chr1 Then
                            chr2 = CChar(modb(j).unmodified) : blockP = True
                            Exit For
                        End If
                    Next

                    If blockP = False Then
                        If CheckBox1.Checked = False Then
                            MsgBox("未定義の文字: " + Str(i + 1) + "文字目 " + str1(i))
                        End If
                    End If
            End Select
            If blockP Then
                strbuf += chr2
                chr2 = vbNullChar
            Else
                strbuf += str1(i)
            End If
            blockP = False
        Next
        TextBox2.Text += strbuf + vbCrLf
    End Sub

    ''' <summary>
    ''' Rewrites TextBox2 in place, replacing U with T on each nonempty line. Empty lines are
    ''' dropped, every kept line ends in CRLF, and with CheckBox3 checked lines starting with '&gt;'
    ''' are kept as they are. Replace is case-sensitive, so lowercase u is left alone.
    ''' </summary>
    Private Sub U_Tconv(sender As Object, e As System.EventArgs) Handles Button7.Click
        Dim i As Integer
        Dim strbuf As String = ""

        Dim linesC() As String = TextBox2.Text.Replace(vbCrLf, vbLf).Split(vbLf)

        For i = 0 To linesC.Length - 1

            linesC(i) = linesC(i).Replace(vbLf, "")

            If linesC(i).Length > 0 Then

                If CheckBox3.Checked = True Then

                    If linesC(i)(0) = ">"c Then
                        strbuf += linesC(i) + vbCrLf
                    Else
                        strbuf += linesC(i).Replace("U", "T") + vbCrLf
                    End If

                Else

                    strbuf += linesC(i).Replace("U", "T") + vbCrLf
                End If
            End If

        Next
        TextBox2.Text = strbuf
    End Sub

    ''' <summary>
    ''' Mirror of U_Tconv that replaces T with U, with the same handling of empty lines and '&gt;'
    ''' lines.
    ''' </summary>
    Private Sub T_Uconv(sender As Object, e As System.EventArgs) Handles Button8.Click
        Dim i As Integer
        Dim strbuf As String = ""

        Dim linesC() As String = TextBox2.Text.Replace(vbCrLf, vbLf).Split(vbLf)

        For i = 0 To linesC.Length - 1

            linesC(i) = linesC(i).Replace(vbLf, "")

            If linesC(i).Length > 0 Then

                If CheckBox3.Checked = True Then
                    If linesC(i)(0) = ">"c Then
                        strbuf += linesC(i) + vbCrLf
                    Else
                        strbuf += linesC(i).Replace("T", "U") + vbCrLf
                    End If
                Else
                    strbuf += linesC(i).Replace("T", "U") + vbCrLf
                End If

            End If

        Next
        TextBox2.Text = strbuf
    End Sub

    ''' <summary>
    ''' Takes part of each TextBox6 line into TextBox7: by position when RadioButton8 is checked,
    ''' and from a searched text otherwise. Both routines append one line per input line, which is
    ''' empty when nothing is taken.
    ''' </summary>
    Private Sub extraction_1(sender As Object, e As System.EventArgs) Handles Button9.Click
        Dim k As Integer

        TextBox7.Clear()

        Dim linesC() As String = TextBox6.Text.ToUpper.Replace(" ", "").Replace("-", "").Replace(vbCrLf, vbLf).Split(vbLf)

        For k = 0 To linesC.Length - 1
            linesC(k).Replace(vbLf, "")
            If RadioButton8.Checked Then
                Call extract_num(linesC(k), k)
            Else
                Call extract_search(linesC(k), k)
            End If
        Next
    End Sub
    ''' <summary>
    ''' NumericUpDown1 is the 1-based start and NumericUpDown2 the length. A start past the line's
    ''' end gives an empty line, and a part running past the end is cut at the end. Example:
    ''' 'ABCDEFG' with start 3 and length 4 gives 'CDEF', while start 5 and length 4 gives 'EFG'.
    ''' </summary>
    Private Sub extract_num(ByVal str1 As String, ByVal k As Integer)
        Dim strbuf As String
        Dim int_from As Integer = CInt(NumericUpDown1.Value)
        Dim int_to As Integer = CInt(NumericUpDown2.Value)

        If str1.Length < int_from - 1 Then
            strbuf = ""
        ElseIf str1.Length < (int_from + int_to - 1) Then
            strbuf = str1.Substring(int_from - 1)
        Else
            strbuf = str1.Substring(int_from - 1, int_to)
        End If
        TextBox7.Text += strbuf + vbCrLf
    End Sub

    Private Sub extract_search(ByVal str1 As String, ByVal k As Integer)
        Dim strbuf As String = ""
        Dim int_to As Integer = CInt(NumericUpDown2.Value)
        ' The search text is cleaned like the lines and found with an ordinal, case-sensitive
        ' comparison. An empty search text is found at index 0, so the part then starts at the
        ' beginning of the line.
        Dim int_from As Integer = str1.IndexOf(TextBox5.Text.ToUpper.Replace(" ", "").Replace("-", ""), StringComparison.Ordinal)

        ' The part starts where the searched text first occurs and is int_to long or runs to the
        ' line's end. A line without the text gives an empty line.
        If int_from >= 0 Then
            strbuf = str1.Substring(int_from, Math.Min(int_to, str1.Length - int_from))
        End If
        TextBox7.Text += strbuf + vbCrLf
    End Sub

    ''' <summary>
    ''' Shows the modlist listing built by the Load handler as a modal dialog.
    ''' </summary>
    Private Sub modlist_show(sender As Object, e As System.EventArgs) Handles 読み込んだ修飾塩基リストToolStripMenuItem.Click
        Dialog1.ShowDialog()
    End Sub

    Private Sub save_button(sender As Object, e As System.EventArgs) Handles Button13.Click, Button18.Click, Button21.Click
        Dim strbuf As String

        ' Each page's save button writes that page's output box.
        If sender Is Button13 Then
            strbuf = TextBox4.Text
        ElseIf sender Is Button18 Then
            strbuf = TextBox11.Text
        Else
            strbuf = TextBox13.Text
        End If

        ' Nothing is written if the dialog is cancelled; otherwise the chosen file is overwritten
        ' with the box's text.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            System.IO.File.WriteAllText(SaveFileDialog1.FileName, strbuf)
        End If
    End Sub

    ''' <summary>
    ''' Digests each FASTA record from TextBox10 and writes the table to TextBox11, with a header
    ''' row that matches the mode. With RadioButton14 checked, cutDNA2 runs on each sequence, and
    ''' when CheckBox5 is checked it runs again on compleTranscript of that sequence with False as
    ''' its last argument. Otherwise cutRNA runs once per record.
    ''' </summary>
    Private Sub digest_button(sender As Object, e As System.EventArgs) Handles Button15.Click
        Dim i As Integer
        Dim strCutBase As String

        ' RNase T1 cuts after G, RNase A after C and U.
        If RadioButton12.Checked Then
            strCutBase = "G"
        Else
            ' strCutBase is a pattern string, either a single base or a bracketed set of bases.
            strCutBase = "[CU]"
        End If

        strBuffer.Length = 0
        If RadioButton14.Checked Then
            strBuffer.AppendLine("name	position	length	Base comp.	mono	average	sequence")
        Else
            strBuffer.AppendLine("name	5'	3'	from	to	sequence")
        End If

        ' After readfasta, records are read from RNAseq for i = 1 to RNAseq_num, with index 0
        ' holding the name and index 1 the sequence.
        readfasta(TextBox10.Text)
        For i = 1 To RNAseq_num
            If RadioButton14.Checked Then
                cutDNA2(strCutBase, RNAseq(1, i), RNAseq(0, i), True)
                If CheckBox5.Checked Then cutDNA2(strCutBase, compleTranscript(RNAseq(1, i)), RNAseq(0, i), False)
            Else
                cutRNA(strCutBase, RNAseq(1, i), RNAseq(0, i), True)
            End If
        Next

        TextBox11.Text = strBuffer.ToString
    End Sub

    ''' <summary>
    ''' Also stores the choice in My.Settings, which the Load handler reads back to restore the
    ''' mode.
    ''' </summary>
    Private Sub mode_change(sender As Object, e As System.EventArgs) Handles RadioButton14.CheckedChanged
        ' RadioButton14 and RadioButton15 are the only two choices, so RNA mode is Not RadioButton14.
        CheckBox5.Enabled = RadioButton14.Checked
        CheckBox6.Enabled = Not RadioButton14.Checked
        My.Settings.checkedradio = RadioButton14.Checked
    End Sub

    ''' <summary>
    ''' Clears the digest page's input and output boxes.
    ''' </summary>
    Private Sub clear_digest(sender As Object, e As System.EventArgs) Handles Button16.Click
        TextBox10.Clear()
        TextBox11.Clear()
    End Sub

    Private Sub clear_comple(sender As Object, e As System.EventArgs) Handles Button20.Click
        TextBox12.Clear()
        TextBox13.Clear()
    End Sub

    Private Sub copy_button(sender As Object, e As System.EventArgs) Handles Button17.Click
        ' Clipboard.SetText rejects an empty string, so an empty output box is not copied.
        If TextBox11.Text.Length > 0 Then Clipboard.SetText(TextBox11.Text)
    End Sub

    ''' <summary>
    ''' Writes each FASTA record of TextBox12 to TextBox13 as a '&gt;' name line followed by
    ''' compleTranscript of its sequence, with U turned into T when CheckBox7 is checked.
    ''' </summary>
    Private Sub compleFasta_button(sender As Object, e As System.EventArgs) Handles Button19.Click
        Dim i As Integer
        Dim sb As New StringBuilder

        readfasta(TextBox12.Text)
        For i = 1 To RNAseq_num
            sb.AppendLine(">" & RNAseq(0, i))
            If CheckBox7.Checked Then
                sb.AppendLine(compleTranscript(RNAseq(1, i)).Replace("U", "T"))
            Else
                sb.AppendLine(compleTranscript(RNAseq(1, i)))
            End If
        Next
        TextBox13.Text = sb.ToString
    End Sub

End Class
