' Pages 2 to 4: element formula and masses, extraction, LNA/ENA masses.
Public Class MassAndExtractionTests
    Private ReadOnly f As modbase.Form1 = modbase.My.MyProject.Forms.Form1

    Public Sub New()
        f.Show()
        f.TabControl1.SelectedTab = f.TabPage2
    End Sub

    ''' <summary>
    ''' Runs the page 2 calculation and returns its lines, CR stripped so row 0 is the header and
    ''' row n the nth input line.
    ''' </summary>
    Private Function Rows(text As String) As String()
        f.TextBox3.Text = text
        f.Button2.PerformClick()
        Return f.TextBox4.Text.Replace(vbCr, "").Split(vbLf)
    End Function

    <Fact>
    Public Sub ElementFormulaAndMasses()
        ' Case and spaces are ignored, the blank line keeps an empty row, and numbering follows
        ' input lines, so A is row 3.
        Dim r() As String = Rows("ac gu" & vbLf & vbLf & "A")
        Assert.Equal("No." & vbTab & "Base comp." & vbTab & "element" & vbTab & "mono" & vbTab & "average", r(0))
        Assert.Equal("1" & vbTab & "A1C1G1U1" & vbTab & "C38H48N15O26P3" & vbTab & "1223.21077660992" & vbTab & "1223.793906", r(1))
        Assert.Equal("", r(2))
        Assert.StartsWith("3" & vbTab & "A1" & vbTab & "C10H13N5O4" & vbTab, r(3))
    End Sub

    <Fact>
    Public Sub DnaAndEnds()
        f.ComboBox2.SelectedIndex = 1
        ' ComboBox2 index 1 changes the formula for ACGT; each option is put back before the next
        ' check.
        Assert.Equal("C39H50N15O22P3", Rows("ACGT")(1).Split(vbTab)(2))
        f.ComboBox2.SelectedIndex = 0
        f.RadioButton4.PerformClick()
        ' RadioButton4 adds H1O3P1 to plain A (C10H13N5O4); RadioButton7 adds O2P1 and removes H1.
        Assert.Equal("C10H14N5O7P1", Rows("A")(1).Split(vbTab)(2))
        f.RadioButton3.PerformClick()
        f.RadioButton7.PerformClick()
        Assert.Equal("C10H12N5O6P1", Rows("A")(1).Split(vbTab)(2))
        f.RadioButton5.PerformClick()
    End Sub

    <Fact>
    Public Sub AddedResiduesTrimModifiedAndUndefined()
        f.CheckBox2.Checked = True
        f.NumericUpDown3.Value = 2
        f.ComboBox1.SelectedIndex = 1
        f.NumericUpDown4.Value = 1
        ' Two U are added and the final G dropped, so A4°G counts as A1U2s4U1se2U1 and AZG as
        ' A1U2, with Z leaving no trace; options are reset before asserting.
        Dim r() As String = Rows("A4°G" & vbLf & "AZG")
        f.NumericUpDown3.Value = 0
        f.ComboBox1.SelectedIndex = 0
        f.NumericUpDown4.Value = 0
        f.CheckBox2.Checked = False
        Assert.Equal("A1U2s4U1se2U1", r(1).Split(vbTab)(1))
        Assert.Equal("C46H57N13O34P4S1Se1", r(1).Split(vbTab)(2))
        Assert.Equal("A1U2", r(2).Split(vbTab)(1))
    End Sub

    <Fact>
    Public Sub ExtractionByPositionAndBySearch()
        f.TabControl1.SelectedTab = f.TabPage3
        f.TextBox6.Text = "ac-gu acgu" & vbLf & "ACGU" & vbLf & "CCC"
        f.NumericUpDown1.Value = 3
        f.NumericUpDown2.Value = 4
        f.Button9.PerformClick()
        ' Dashes and spaces are removed and text upper-cased; from position 3 four bases give
        ' GUAC, and shorter lines give what remains.
        Assert.Equal("GUAC" & vbCrLf & "GU" & vbCrLf & "C" & vbCrLf, f.TextBox7.Text)
        f.RadioButton9.PerformClick()
        f.TextBox5.Text = "u-a"
        f.NumericUpDown2.Value = 3
        f.TextBox6.Text = "ACGUACGU" & vbLf & "ACGUA" & vbLf & "CCC"
        f.Button9.PerformClick()
        f.RadioButton8.PerformClick()
        ' Search starts where UA is found, dash ignored, and takes three bases; no match gives an
        ' empty line.
        Assert.Equal("UAC" & vbCrLf & "UA" & vbCrLf & vbCrLf, f.TextBox7.Text)
    End Sub

    <Fact>
    Public Sub LnaAndEnaMasses()
        f.TabControl1.SelectedTab = f.TabPage4
        f.TextBox8.Text = "ACg" & vbLf & "AX"
        f.Button14.PerformClick()
        Dim r() As String = f.TextBox9.Text.Split({vbCrLf}, StringSplitOptions.None)
        ' Lower-case g is counted apart, and an undefined character gives a message instead of
        ' masses.
        Assert.StartsWith("1" & vbTab & "A1C1g1" & vbTab & "LNA2" & vbTab & "C32H39N13O17P2" & vbTab, r(1))
        Assert.Equal("2 undefined character", r(2))
        f.RadioButton11.PerformClick()
        f.Button14.PerformClick()
        f.RadioButton10.PerformClick()
        ' The ENA formula has C2H4 more than the LNA one.
        Assert.StartsWith("1" & vbTab & "A1C1g1" & vbTab & "ENA2" & vbTab & "C34H43N13O17P2" & vbTab, f.TextBox9.Text.Split({vbCrLf}, StringSplitOptions.None)(1))
    End Sub
End Class
