<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The load of modlist.txt and page 1, through Form1's default instance as the program runs it.
Public Class ConversionTests
    ''' <summary>
    ''' Shared default instance: state carries across tests, which is why the assembly attribute
    ''' stops them running in parallel.
    ''' </summary>
    Private ReadOnly f As modbase.Form1 = modbase.My.MyProject.Forms.Form1

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test starts with the form shown and page 1
    ''' selected.
    ''' </summary>
    Public Sub New()
        f.Show()
        f.TabControl1.SelectedTab = f.TabPage1
    End Sub

    <Fact>
    Public Sub LoadReadsModlist()
        ' modb has 14 entries although numofmod is 8.
        Assert.Equal(8, f.numofmod)
        Assert.Equal(14, f.modb.Length)
        Assert.Equal("°"c, f.modb(8).chr1)
        Assert.Equal("U"c, f.modb(13).chr1)
        Assert.EndsWith("合計  13個", modbase.My.MyProject.Forms.Dialog1.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub RemoveSpacesAndLineBreaks()
        f.TextBox1.Text = "AC GU" & vbLf & "AC" & vbCrLf & "G"
        f.Button3.PerformClick()
        ' Button3 drops only spaces; Button4 then also drops both line-break forms.
        Assert.Equal("ACGU" & vbLf & "AC" & vbCrLf & "G", f.TextBox1.Text)
        f.Button4.PerformClick()
        Assert.Equal("ACGUACG", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ReverseComplementWithModifiedBases()
        f.TextBox1.Text = "AT GI" & vbLf & vbLf & "°P"
        f.Button5.PerformClick()
        ' ATGI gives CCAU: read backwards as IGTA, each base becomes its partner; the blank line
        ' stays and every line ends with CRLF.
        Assert.Equal("CCAU" & vbCrLf & vbCrLf & "AA" & vbCrLf, f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub UnmodifiedForm()
        f.TextBox1.Text = "A-P=°T"
        f.Button6.PerformClick()
        Assert.Equal("AUAUU" & vbCrLf, f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub FastaHeadersDashesAndSymbols()
        f.CheckBox3.Checked = True
        f.CheckBox4.Checked = True
        f.TextBox1.Text = ">seq1" & vbLf & "A-.H"
        f.Button5.PerformClick()
        ' Cleared before asserting, so a failure cannot leave them on for later tests.
        f.CheckBox3.Checked = False
        f.CheckBox4.Checked = False
        Assert.Equal(">seq1" & vbCrLf & "UN-U" & vbCrLf, f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub UndefinedCharacterIsCopied()
        f.CheckBox1.Checked = True
        f.TextBox1.Text = "AZ"
        f.Button5.PerformClick()
        f.CheckBox1.Checked = False
        ' AZ is read backwards, so the undefined Z comes first, copied as is.
        Assert.Equal("ZU" & vbCrLf, f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub UToTAndTToU()
        f.TextBox2.Text = "ACGU" & vbCrLf & vbCrLf & "UU"
        f.Button7.PerformClick()
        ' The blank line is dropped when TextBox2 is rewritten in place.
        Assert.Equal("ACGT" & vbCrLf & "TT" & vbCrLf, f.TextBox2.Text)
        f.Button8.PerformClick()
        Assert.Equal("ACGU" & vbCrLf & "UU" & vbCrLf, f.TextBox2.Text)
    End Sub
End Class
