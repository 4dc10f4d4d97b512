Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports SP_Model_Swapper
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Run under Xvfb, as the README's test command does.
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Reflection flags for the private instance members of Main; a member renamed there fails
    ''' these tests at run time rather than at compile time.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly form As New Main()

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh, shown form. DoEvents
    ''' runs pending messages so the controls are settled before any assertion.
    ''' </summary>
    Public Sub New()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Michael's and player_one's hashes, each starting at an odd hex digit, across byte boundaries.
    Private Shared ReadOnly Straddling As Byte() = {&H10, &HD7, &H11, &H4C, &H92, &H19, &HB2, &H2D, &HBA, &HF0}

    ' Every byte value from 0x00 to 0xFF, with the hash at two places among them.
    Private Shared Function Block(ParamArray hash As Byte()) As Byte()
        ' The result is 0..99, the hash, 100..199, the hash, then 200..255. A 4-byte hash gives
        ' 264 bytes, with copies at index 100 and 204.
        Dim all = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        Return all.Take(100).Concat(hash).Concat(all.Skip(100).Take(100)).Concat(hash).Concat(all.Skip(200)).ToArray()
    End Function

    ' What Open File does once the file is read.
    Private Sub Open(bytes As Byte())
        ' Writes straight to the private field, so the form's state matches an opened file without
        ' a file dialog.
        GetType(Main).GetField("file", Hidden).SetValue(form, bytes)
        GetType(Main).GetMethod("SetControlsState", Hidden).Invoke(form, New Object() {True})
    End Sub

    Private Function FileBytes() As Byte()
        Return CType(GetType(Main).GetField("file", Hidden).GetValue(form), Byte())
    End Function

    Private Sub PressEnter(handler As String, box As TextBox)
        ' Calls the key handler directly, with the text box as sender.
        GetType(Main).GetMethod(handler, Hidden).Invoke(form, New Object() {box, New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub StartSelectsFirstItemsAndWaitsForAFile()
        Assert.Equal("Michael", form.PlayerSelectionBox.Text)
        Assert.Equal("player_zero", form.SwapWithBox1.Text)
        Assert.Equal("player_zero", form.ModelSelectionBox.Text)
        Assert.Equal("player_zero", form.SwapWithBox2.Text)
        Assert.False(form.SwapPlayerBox.Enabled)
        Assert.False(form.SwapModelBox.Enabled)
        Assert.False(form.SaveFileButton.Enabled)
    End Sub

    <Fact>
    Public Sub SwapPlayerReplacesEveryOccurrence()
        ' Both copies in the block must change while the Straddling tail stays equal, so the swap
        ' must leave those off-boundary digit runs alone.
        Open(Block(&HD, &H71, &H14, &HC9).Concat(Straddling).ToArray())
        form.SwapWithBox1.SelectedItem = "a_c_chimp"
        form.Button1.PerformClick()
        Assert.Equal(Block(&HA8, &H68, &H37, &H15).Concat(Straddling), FileBytes())
        Assert.Equal("Character hash swapped successfully", form.Label7.Text)
    End Sub

    <Fact>
    Public Sub SwapModelReplacesTheSelectedModel()
        Open(Block(&H9B, &H22, &HDB, &HAF).Concat(Straddling).ToArray())
        form.ModelSelectionBox.SelectedItem = "player_one"
        form.SwapWithBox2.SelectedItem = "player_two"
        form.Button2.PerformClick()
        Assert.Equal(Block(&H9B, &H81, &HF, &HA2).Concat(Straddling), FileBytes())
        Assert.Equal("Model hash swapped successfully", form.Label7.Text)
    End Sub

    <Fact>
    Public Sub SwapOfAnAbsentHashLeavesTheFile()
        Dim bytes = Block(&H9B, &H81, &HF, &HA2).Concat(Straddling).ToArray()
        Open(bytes)
        form.Button1.PerformClick()
        ' Assert.Same requires the very same array, so a failed search must not replace the field
        ' with a copy.
        Assert.Same(bytes, FileBytes())
        Assert.Equal("The hash to replace could not be found in the file", form.Label7.Text)
        ' Button1 used the default selections. This second search uses player_one, whose hash
        ' appears only inside the straddling bytes.
        form.ModelSelectionBox.SelectedItem = "player_one"
        form.Button2.PerformClick()
        Assert.Same(bytes, FileBytes())
        Assert.Equal("The hash to replace could not be found in the file", form.Label7.Text)
    End Sub

    <Fact>
    Public Sub EnterSelectsTheNextMatch()
        form.TextBox1.Text = "a_c_"
        PressEnter("TextBox1_KeyDown", form.TextBox1)
        Assert.Equal("a_c_boar", form.SwapWithBox1.Text)
        ' A second Enter with the same text moves to the next match after the current one, instead
        ' of finding the first match again.
        PressEnter("TextBox1_KeyDown", form.TextBox1)
        Assert.Equal("a_c_cat_01", form.SwapWithBox1.Text)
    End Sub
End Class

Public Class UtilsTests
    Private ReadOnly StrUtils As New Utils

    <Fact>
    Public Sub HexParsingDropsSeparatorsAndPadsOddDigitCounts()
        ' The three spellings must give the same two bytes. The odd count "A4B" is read as 0A 4B,
        ' and in ASCII 0x0A is vbLf and 0x4B is "K".
        For Each digits As String In {"0A:4B", "0A 4B", "A4B"}
            Assert.Equal(vbLf & "K", StrUtils.hex2str(digits))
            Assert.Equal(New Byte() {&HA, &H4B}, StrUtils.str2byte(digits, True))
        Next
    End Sub

    <Fact>
    Public Sub HexTextKeepsEveryByte()
        Dim all = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        Dim hex = StrUtils.byte2str(all, True)
        ' Each byte becomes exactly two upper-case digits with no separator. The round trip on the
        ' next line covers all 256 values.
        Assert.Equal(String.Concat(all.Select(Function(b) b.ToString("X2"))), hex)
        Assert.Equal(all, StrUtils.str2byte(hex, True))
    End Sub
End Class
