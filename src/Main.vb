' Swaps hash values inside a GTA V block file loaded into memory. Opening a file reads its bytes
' into the shared `file` array and enables the swap and save controls. Each swap turns `file` into
' a hex string, replaces the chosen hash by regex and writes the bytes back into `file`. Swaps
' only change memory until Save writes `file` out. The search boxes select matching list entries
' and track visited matches in the shared `found` string, which is cleared whenever a search box
' loses focus.
Imports System.Text.RegularExpressions

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        ' Setting SelectedIndex to 0 needs each combo box to hold at least one item, or the
        ' assignment throws.
        PlayerSelectionBox.SelectedIndex = 0
        SwapWithBox1.SelectedIndex = 0
        SwapWithBox2.SelectedIndex = 0
        ModelSelectionBox.SelectedIndex = 0
        ' Swapping and saving stay disabled until a file has been read, because they all work on
        ' `file`.
        SetControlsState(False)
    End Sub

    Private Sub Status(ByVal newstatus As String)
        Label7.Text = newstatus
    End Sub

    Private Sub SetControlsState(ByVal state As Boolean)
        SwapPlayerBox.Enabled = state
        SwapModelBox.Enabled = state
        SaveFileButton.Enabled = state
    End Sub

    Private Sub OpenFileButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenFileButton.Click
        Status("Selecting PSIN file...")
        Dim ofd = New OpenFileDialog
        ofd.Filter = "GTA V Block File|*.GTAVB"
        If ofd.ShowDialog() = DialogResult.OK Then
            Status("Opening PSIN file...")
            ' The label takes the chosen path before the read, so it shows the name even if
            ' reading fails.
            FileLabel.Text = ofd.FileName
            Try
                file = IO.File.ReadAllBytes(FileLabel.Text)
                SetControlsState(True)
            Catch ex As Exception
                ' If the read throws, `file` keeps whatever it held before, but the controls that
                ' use it are turned off.
                SetControlsState(False)
                MsgBox("The selected file could not be read.")
            End Try
        End If
        Status("Idle")
    End Sub

    ''' <summary>
    ''' One handler serves all three boxes, so each box checks Focused and only the box gaining
    ''' focus clears its placeholder.
    ''' </summary>
    Private Sub SearchBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.GotFocus, TextBox2.GotFocus, TextBox3.GotFocus
        If TextBox1.Text = "Search List" Then
            If TextBox1.Focused Then
                TextBox1.Text = ""
                TextBox1.ForeColor = Color.Black
            End If
        End If
        If TextBox2.Text = "Search List" Then
            If TextBox2.Focused Then
                TextBox2.Text = ""
                TextBox2.ForeColor = Color.Black
            End If
        End If
        If TextBox3.Text = "Search List" Then
            If TextBox3.Focused Then
                TextBox3.Text = ""
                TextBox3.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each Enter press moves to the next entry whose text contains the typed text, ignoring case.
    ''' An entry already selected or already listed in `found` sets firstmatch back to True, so the
    ''' loop goes on to a later match.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' firstmatch stays True only until a new match is taken. After that the AndAlso skips
            ' every remaining item.
            Dim firstmatch As Boolean = True
            For Each Item In SwapWithBox1.Items
                If firstmatch AndAlso (Item.ToString().ToLower().Contains(TextBox1.Text.ToLower())) Then
                    firstmatch = False
                    If SwapWithBox1.Text = Item.ToString Then
                        firstmatch = True
                    End If
                    ' `found` is Nothing after a focus loss, so Split throws there. The empty
                    ' Catch then skips the visited check for that item.
                    Try
                        For Each found2 In found.Split("Ƨ"c)
                            If found2 = Item.ToString Then
                                firstmatch = True
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                    ' SuppressKeyPress is set only when the matched entry was the current one or
                    ' an earlier one.
                    If firstmatch Then
                        e.SuppressKeyPress = True
                        e.Handled = True
                    End If
                    ' VB's & treats Nothing as an empty string, so the first append starts a new
                    ' list.
                    found = found & Item.ToString & "Ƨ"
                    SwapWithBox1.Text = Item.ToString
                End If
            Next
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim firstmatch As Boolean = True
            For Each Item In ModelSelectionBox.Items
                If firstmatch AndAlso (Item.ToString().ToLower().Contains(TextBox2.Text.ToLower())) Then
                    firstmatch = False
                    If ModelSelectionBox.Text = Item.ToString Then
                        firstmatch = True
                    End If
                    Try
                        ' `found` grows with a doubled "|" separator, so Split also gives empty
                        ' pieces, and these match no list entry.
                        For Each found2 In found.Split("|"c)
                            If found2 = Item.ToString Then
                                firstmatch = True
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                    If firstmatch Then
                        e.SuppressKeyPress = True
                        e.Handled = True
                    End If
                    found = found & Item.ToString & "||"
                    ModelSelectionBox.Text = Item.ToString
                End If
            Next
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim firstmatch As Boolean = True
            For Each Item In SwapWithBox2.Items
                If firstmatch AndAlso (Item.ToString().ToLower().Contains(TextBox3.Text.ToLower())) Then
                    firstmatch = False
                    If SwapWithBox2.Text = Item.ToString Then
                        firstmatch = True
                    End If
                    Try
                        For Each found2 In found.Split("|"c)
                            If found2 = Item.ToString Then
                                firstmatch = True
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                    If firstmatch Then
                        e.SuppressKeyPress = True
                        e.Handled = True
                    End If
                    found = found & Item.ToString & "||"
                    SwapWithBox2.Text = Item.ToString
                End If
            Next
        End If
    End Sub

    Private Sub SearchBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox3.LostFocus
        ' Any box left empty and unfocused gets its grey placeholder back, not only the box that
        ' lost focus.
        If TextBox1.Text = "" Then
            If TextBox1.Focused = False Then
                TextBox1.Text = "Search List"
                TextBox1.ForeColor = Color.Silver
            End If
        End If
        If TextBox2.Text = "" Then
            If TextBox2.Focused = False Then
                TextBox2.Text = "Search List"
                TextBox2.ForeColor = Color.Silver
            End If
        End If
        If TextBox3.Text = "" Then
            If TextBox3.Focused = False Then
                TextBox3.Text = "Search List"
                TextBox3.ForeColor = Color.Silver
            End If
        End If
        ' Clearing `found` makes the next Enter search start again from the first match.
        found = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Status("Swapping character hash...")
        ' Hashes is read by index, so its order has to match SwapWithBox1. Its Text then holds the
        ' replacement hash.
        Hashes.SelectedIndex = SwapWithBox1.SelectedIndex
        Try
            ' The regexes below treat fileHex as two characters per byte, so a match offset like 2
            ' means byte 1.
            Dim fileHex = StrUtils.byte2str(file, True)
            Dim selected = ""
            ' If the player name matches none of the three, selected stays an empty string.
            If PlayerSelectionBox.Text = "Michael" Then
                selected = michael
            ElseIf PlayerSelectionBox.Text = "Franklin" Then
                selected = franklin
            ElseIf PlayerSelectionBox.Text = "Trevor" Then
                selected = trevor
            End If
            Dim swapwith = Hashes.Text
            ' Exit Try skips the write-back, so file is unchanged when the pattern is absent. Only a
            ' hash that starts on a byte, at an even digit, counts: "(?:..)*?" steps whole bytes.
            If Regex.IsMatch(fileHex, "^(?:..)*?" & selected) = False Then
                finishcode = 2
                Exit Try
            End If
            ' Replace swaps every occurrence, not only the first. \G starts each match where the last
            ' one ended, so each replaced hash also starts on a byte.
            fileHex = Regex.Replace(fileHex, "\G((?:..)*?)" & selected, "${1}" & swapwith)
            Status("Finishing swap operation...")
            file = StrUtils.str2byte(fileHex, True)
            finishcode = 1
        Catch ex As Exception
            finishcode = 0
        End Try

        ' finishcode is set on every path through the Try (0 on an exception, 2 when not found, 1
        ' on success), so the message matches this run.
        If finishcode = 0 Then
            Status("An error occured during the swap operation")
        ElseIf finishcode = 1 Then
            Status("Character hash swapped successfully")
        ElseIf finishcode = 2 Then
            Status("The hash to replace could not be found in the file")
        End If

    End Sub

    ''' <summary>
    ''' This writes the in-memory `file`, including every swap made since opening. A failed write
    ''' leaves `file` unchanged.
    ''' </summary>
    Private Sub SaveFileButton_Click(sender As Object, e As EventArgs) Handles SaveFileButton.Click
        Dim sfd As New SaveFileDialog
        sfd.Filter = "GTA V Block File|*.GTAVB"
        If sfd.ShowDialog() = DialogResult.OK Then
            Try
                IO.File.WriteAllBytes(sfd.FileName, file)
                Status("File saved successfully")
            Catch ex As Exception
                Status("An error occured while writing to the file")
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Status("Swapping model hash...")
        Try
            Dim fileHex = StrUtils.byte2str(file, True)
            ' Hashes is used twice by index, so each Text read has to come right after its own
            ' SelectedIndex change.
            Hashes.SelectedIndex = ModelSelectionBox.SelectedIndex
            Dim selected = Hashes.Text
            Hashes.SelectedIndex = SwapWithBox2.SelectedIndex
            Dim swapwith = Hashes.Text
            ' Same byte-aligned check and replacement as the character swap, but both hashes come
            ' from the Hashes list.
            If Regex.IsMatch(fileHex, "^(?:..)*?" & selected) = False Then
                finishcode = 2
                Exit Try
            End If
            fileHex = Regex.Replace(fileHex, "\G((?:..)*?)" & selected, "${1}" & swapwith)
            Status("Finishing swap operation...")
            file = StrUtils.str2byte(fileHex, True)
            finishcode = 1
        Catch ex As Exception
            finishcode = 0
        End Try

        If finishcode = 0 Then
            Status("An error occured during the swap operation")
        ElseIf finishcode = 1 Then
            Status("Model hash swapped successfully")
        ElseIf finishcode = 2 Then
            Status("The hash to replace could not be found in the file")
        End If

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
