' Pages 7 and 8, the modified-base list and the save buttons.
Public Class DigestionAndFastaTests
    ''' <summary>
    ''' The default instance is shared with the other test classes, so options changed here persist
    ''' into them.
    ''' </summary>
    Private ReadOnly f As modbase.Form1 = modbase.My.MyProject.Forms.Form1
    ''' <summary>
    ''' Page 7 and 8 outputs are compared with the platform newline rather than a fixed CRLF.
    ''' </summary>
    Private ReadOnly nl As String = Environment.NewLine

    Public Sub New()
        f.Show()
        f.TabControl1.SelectedTab = f.TabPage7
    End Sub

    ' A Module1 row: tab-separated quoted fields.
    Private Function Row(ParamArray fields() As String) As String
        ' For example Row("s1", "1") gives "s1", a tab and "1", each quoted, then a newline.
        Return """" & String.Join("""" & vbTab & """", fields) & """" & nl
    End Function

    ' Clicks, and answers the modal dialog that the click opens as a user would.
    Private Sub Answering(answer As Action(Of Form), click As Action)
        ' Started before the click because PerformClick does not return while the modal dialog is
        ' open; the timer still ticks in that dialog's message loop, stops itself, and answers the
        ' first modal form found.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each d As Form In Application.OpenForms
                                   If d.Modal Then answer(d) : Exit For
                               Next
                           End Sub
        t.Start()
        click()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub DigestDnaWithComplementaryStrand()
        f.RadioButton14.PerformClick()
        f.CheckBox5.Checked = True
        f.TextBox10.Text = ">s1" & vbLf & "acgttg"
        ' acgttg is read as ACGUUG and cut after each G into ACG and UUG; the complementary strand
        ' CAACGU gives CAACG and U, at positions 6 and 1 of the input strand.
        f.Button15.PerformClick()
        f.CheckBox5.Checked = False
        Assert.Equal("name	position	length	Base comp.	mono	average	sequence" & nl &
                     Row("s1", "1", "3", "A1C1G1", "997.15180518182", "997.607806", "ACG") &
                     Row("s1", "4", "3", "G1U2", "975.10860295716", "975.552626", "UUG") &
                     Row("s1", "6", "5", "A2C2G1", "1631.24561130418", "1631.994990", "CAACG") &
                     Row("s1", "1", "1", "U1", "324.03586663255", "324.181282", "U"), f.TextBox11.Text)
    End Sub

    <Fact>
    Public Sub DigestRnaWithAdjacentFragments()
        f.RadioButton15.PerformClick()
        f.CheckBox6.Checked = True
        f.TextBox10.Text = ">x" & vbLf & "AGCGU"
        f.Button15.PerformClick()
        ' AGCGU is cut into AG, CG and U; each later fragment is followed by its join with the one
        ' before, AGCG and CGU, and the flags mark rows touching either end.
        Assert.Equal("name	5'	3'	from	to	sequence" & nl &
                     Row("x", "1", "0", "1", "2", "AG") & Row("x", "0", "0", "3", "4", "CG") &
                     Row("x", "1", "0", "1", "4", "AGCG") & Row("x", "0", "1", "5", "5", "U") &
                     Row("x", "0", "1", "3", "5", "CGU"), f.TextBox11.Text)
        ' A quote character stays in its fragment and is written doubled inside the quoted field,
        ' as in ""G.
        f.TextBox10.Text = ">q" & vbLf & "AG""GC"
        f.Button15.PerformClick()
        Assert.Equal("name	5'	3'	from	to	sequence" & nl &
                     Row("q", "1", "0", "1", "2", "AG") & Row("q", "0", "0", "3", "4", """""G") &
                     Row("q", "1", "0", "1", "4", "AG""""G") & Row("q", "0", "1", "5", "5", "C") &
                     Row("q", "0", "1", "3", "5", """""GC"), f.TextBox11.Text)
    End Sub

    <Fact>
    Public Sub MinimumLengthDropsShortFragments()
        f.RadioButton15.PerformClick()
        f.RadioButton13.PerformClick()
        f.CheckBox6.Checked = True
        f.NumericUpDown5.Value = 3
        f.TextBox10.Text = ">y" & vbLf & "AGCUAAC"
        f.Button15.PerformClick()
        Dim first As String = f.TextBox11.Text
        ' A too-short last fragment still gives its adjacent-fragment row the 3' flag.
        f.RadioButton12.PerformClick()
        f.NumericUpDown5.Value = 2
        f.TextBox10.Text = ">y" & vbLf & "AGCGU"
        f.Button15.PerformClick()
        f.NumericUpDown5.Value = 1
        ' With a minimum of 3 the single U at position 4 loses its own row, but its joins AGCU and
        ' UAAC are long enough to stay.
        Assert.Equal("name	5'	3'	from	to	sequence" & nl &
                     Row("y", "1", "0", "1", "3", "AGC") & Row("y", "1", "0", "1", "4", "AGCU") &
                     Row("y", "0", "1", "5", "7", "AAC") & Row("y", "0", "1", "4", "7", "UAAC"), first)
        Assert.Equal("name	5'	3'	from	to	sequence" & nl &
                     Row("y", "1", "0", "1", "2", "AG") & Row("y", "0", "0", "3", "4", "CG") &
                     Row("y", "1", "0", "1", "4", "AGCG") & Row("y", "0", "1", "3", "5", "CGU"), f.TextBox11.Text)
    End Sub

    <Fact>
    Public Sub ModeChoiceIsKeptForTheNextStart()
        f.RadioButton15.PerformClick()
        ' Choosing RadioButton15 disables the complementary-strand box, enables the
        ' adjacent-fragment box and saves false to checkedradio.
        Assert.False(f.CheckBox5.Enabled)
        Assert.True(f.CheckBox6.Enabled)
        Assert.False(modbase.My.MySettings.Default.checkedradio)
        ' A second Form1 reads the saved setting when shown, so it opens with RadioButton15
        ' checked; Using disposes it.
        Using g As New modbase.Form1
            g.Show()
            Assert.True(g.RadioButton15.Checked)
        End Using
        ' RadioButton14 reverses all three and saves true.
        f.RadioButton14.PerformClick()
        Assert.True(f.CheckBox5.Enabled)
        Assert.False(f.CheckBox6.Enabled)
        Assert.True(modbase.My.MySettings.Default.checkedradio)
    End Sub

    <Fact>
    Public Sub ClearAndCopy()
        f.TextBox10.Text = "ACG"
        f.TextBox11.Text = "frag"
        f.Button17.PerformClick()
        ' Button17 copies page 7's output; Button16 and Button20 each clear both boxes of their
        ' page, checked together by joining the text.
        Assert.Equal("frag", Clipboard.GetText())
        f.Button16.PerformClick()
        Assert.Equal("", f.TextBox10.Text & f.TextBox11.Text)
        f.TabControl1.SelectedTab = f.TabPage8
        f.TextBox12.Text = "ACG"
        f.TextBox13.Text = "CGU"
        f.Button20.PerformClick()
        Assert.Equal("", f.TextBox12.Text & f.TextBox13.Text)
    End Sub

    <Fact>
    Public Sub ReverseComplementFasta()
        f.TabControl1.SelectedTab = f.TabPage8
        f.TextBox12.Text = ">a" & vbLf & "ACGT" & vbLf & "TT" & vbLf & ">b" & vbLf & "GGU"
        f.Button19.PerformClick()
        ' Lines under a header are joined before reversing, so ACGT and TT become ACGTTT and give
        ' AAACGU.
        Assert.Equal(">a" & nl & "AAACGU" & nl & ">b" & nl & "ACC" & nl, f.TextBox13.Text)
        f.CheckBox7.Checked = True
        ' With CheckBox7 on, T is written instead of U.
        f.Button19.PerformClick()
        f.CheckBox7.Checked = False
        Assert.Equal(">a" & nl & "AAACGT" & nl & ">b" & nl & "ACC" & nl, f.TextBox13.Text)
        f.TextBox12.Text = ">a" & vbLf & ">b" & vbLf & "ACG"
        f.Button19.PerformClick()
        ' A header with no sequence still gives an empty line, and empty input gives empty output.
        Assert.Equal(">a" & nl & nl & ">b" & nl & "CGU" & nl, f.TextBox13.Text)
        f.TextBox12.Text = ""
        f.Button19.PerformClick()
        Assert.Equal("", f.TextBox13.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesThePageOutputAndCancelWritesNothing()
        ' A new GUID name means the file cannot exist beforehand, so its absence after Cancel
        ' shows nothing was written.
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        f.TextBox11.Text = "frag"
        Answering(Sub(d) d.CancelButton.PerformClick(), AddressOf f.Button18.PerformClick)
        Assert.False(System.IO.File.Exists(path))
        Answering(Sub(d)
                      ' The path is typed into the save dialog's focused control; the file then
                      ' holds the output exactly, with no newline added.
                      d.ActiveControl.Text = path
                      d.AcceptButton.PerformClick()
                  End Sub, AddressOf f.Button18.PerformClick)
        Assert.Equal("frag", System.IO.File.ReadAllText(path))
        System.IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub ModifiedBaseListIsShown()
        Dim shown As String = Nothing
        Answering(Sub(d)
                      ' The single text box is read before the accept button closes the dialog,
                      ' after which Dialog1 must be hidden.
                      shown = d.Controls.OfType(Of TextBox)().Single().Text
                      d.AcceptButton.PerformClick()
                  End Sub, AddressOf f.読み込んだ修飾塩基リストToolStripMenuItem.PerformClick)
        Assert.StartsWith(" 1 I I", shown)
        Assert.False(modbase.My.MyProject.Forms.Dialog1.Visible)
    End Sub
End Class
