Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 読み込んだ修飾塩基リストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A value type: taking an element from an array or List gives a copy, so a field changed on
    ''' that copy is not seen in the collection; write the whole element back. Inside Form1 the name
    ''' modbase binds to this structure, not the enclosing namespace.
    ''' </summary>
    Public Structure modbase
        Public number As Integer
        Public name As String
        Public tradexp As String
        Public CAname As String
        Public CASnum As String
        ''' <summary>
        ''' Decimal stores base-10 digits exactly, so adding or comparing these values does not pick
        ''' up the binary rounding error Double would.
        ''' </summary>
        Public mass As Decimal
        Public elem As String
        Public exactmono As Decimal
        Public exactave As Decimal
        Public chr1 As Char
        Public eleC As Integer
        Public eleH As Integer
        Public eleN As Integer
        Public eleO As Integer
        Public eleP As Integer
        Public eleS As Integer
        Public eleSe As Integer
        Public unmodified As String
        Public comple_probe As String

        ''' <summary>
        ''' The parameterless default still exists. It leaves every String field Nothing, every
        ''' number zero and chr1 as Char zero, so code reading a default instance must allow for
        ''' those values.
        ''' </summary>
        Public Sub New(ByVal number As Integer, ByVal name As String, ByVal tradexp As String, ByVal CAname As String, ByVal CASnum As String, ByVal mass As Decimal, ByVal elem As String, ByVal exactmono As Decimal, ByVal exactave As Decimal, ByVal chr1 As Char, ByVal eleC As Integer, ByVal eleH As Integer, ByVal eleN As Integer, ByVal eleO As Integer, ByVal eleP As Integer, ByVal eleS As Integer, ByVal eleSe As Integer, ByVal unmodified As String, ByVal comple_probe As String)
            ' Each parameter has the same name as its field, so Me. is required on the left side.
            ' Without it the parameter is assigned to itself and the field keeps its default.
            Me.number = number
            Me.name = name
            Me.tradexp = tradexp
            Me.CAname = CAname
            Me.CASnum = CASnum
            Me.mass = mass
            Me.elem = elem
            Me.exactmono = exactmono
            Me.exactave = exactave
            Me.chr1 = chr1
            Me.eleC = eleC
            Me.eleH = eleH
            Me.eleN = eleN
            Me.eleO = eleO
            Me.eleP = eleP
            Me.eleS = eleS
            Me.eleSe = eleSe
            Me.unmodified = unmodified
            Me.comple_probe = comple_probe
        End Sub
    End Structure
End Class
