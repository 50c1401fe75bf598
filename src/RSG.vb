''' <summary>
''' Runs a 9x9 Sudoku board as a form of 81 text boxes, each holding at most one digit and keeping
''' in its Tag the string of digits still allowed there. Typing a digit goes through
''' Input_TextChanged, which accepts it only if it is still a candidate and then calls CellReplacer
''' to strike it from every cell in the same row, column and 3x3 box; deleting a digit rebuilds
''' every candidate string from the filled cells. The shared SettingText flag lets code change cell
''' text without that tracking. Saving and loading copy the 81 texts through a structure written to
''' and read from XML, the hint colours cells that have a single candidate, and the solver keeps
''' filling such cells.
''' </summary>
Public Class RSG
    ''' <summary>
    ''' Holds the 81 cell texts for saving and loading, in fields named Input followed by the
    ''' 0-based row and column.
    ''' </summary>
    Dim DorririoSudokuGenStructure As DorririoSudokuGenStruct
    Dim DorririoSudokuGenXMLDoc As New ReadWriteXml
    Dim FileDocument As String
    Dim ControlLocation As System.Drawing.Point
    Dim ControlSize As System.Drawing.Size = New System.Drawing.Size(22, 20)
    Dim FoundAt As Integer
    ''' <summary>
    ''' While True, Input_TextChanged does nothing; ClearBoard and the clearing step in
    ''' Input_TextChanged set it around their own text changes.
    ''' </summary>
    Dim SettingText As Boolean
    Dim BoolX As Boolean
    ''' <summary>
    ''' Indexed (row, column) from 0 to 8 and filled by RSG_Load, so every other method needs the
    ''' form loaded first. Each box's Tag is its candidate string: all nine digits on an empty
    ''' board, empty once the cell holds a digit.
    ''' </summary>
    Public InputArray(8, 8) As System.Windows.Forms.TextBox

#Region "Controls"

    Private Sub RSG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Control As System.Windows.Forms.TextBox
        Dim RowTop As Integer = 30
        For x = 0 To 8
            ControlLocation.X = 0
            For w = 0 To 8
                Control = New System.Windows.Forms.TextBox
                ControlLocation.Y = RowTop
                InputArray(x, w) = Control
                ' The name holds the 1-based row and column, so InputArray(0, 0) is "Input11". The
                ' handlers find a cell by this name, so names must stay unique.
                Control.Name = "Input" & (x + 1) & (w + 1)
                Control.MaxLength = 1
                ' Every cell starts with all nine digits as candidates.
                Control.Tag = "123456789"
                Control.TextAlign = HorizontalAlignment.Center
                Control.Size = ControlSize
                Control.Location = New Point(ControlLocation.X + 5, ControlLocation.Y)
                ' Columns are 27 pixels apart (22 wide plus 5), with 9 extra pixels after columns
                ' 2 and 5 to mark the box edges; rows likewise are 25 apart, or 34 after rows 2
                ' and 5.
                If w = 2 Or w = 5 Then
                    ControlLocation.X = ControlLocation.X + (Control.Width + 14)
                Else
                    ControlLocation.X = ControlLocation.X + (Control.Width + 5)
                End If
                AddHandler Control.MouseHover, AddressOf Input_MouseHover
                AddHandler Control.TextChanged, AddressOf Input_TextChanged
                Me.Controls.Add(Control)
                Control.BringToFront()
            Next
            If x = 2 Or x = 5 Then
                RowTop = RowTop + 34
            Else
                RowTop = RowTop + 25
            End If
        Next
    End Sub
    Private Sub Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim y As Integer

        ' Skipped while SettingText is set, so changes made by code don't re-run candidate tracking.
        If SettingText = False Then : For x = 0 To 8 : For y = 0 To 8
                    If InputArray(x, y).Name = sender.name Then
                        ' FoundAt is the position of the typed digit in the cell's candidate
                        ' string, so 0 means the digit is not allowed there; typing 5 in a cell
                        ' whose Tag is "2579" gives 3.
                        FoundAt = InStr(InputArray(x, y).Tag, InputArray(x, y).Text, CompareMethod.Text) 'Check earlier for repeats.
                        If FoundAt = 0 And InputArray(x, y).Text = "" Then 'If 'FoundAt' is zero, meaning no repeat & Text = empty, reset.
                            If InputArray(x, y).Text = "" Then
                                ' Candidates are rebuilt from scratch: every Tag is reset, then
                                ' each filled cell empties its own Tag and strikes its digit from
                                ' its peers, so a deleted digit becomes a candidate again wherever
                                ' no other filled peer still blocks it.
                                For xx = 0 To 8
                                    For yy = 0 To 8
                                        InputArray(xx, yy).Tag = "123456789"
                                    Next
                                Next
                                For xx = 0 To 8
                                    For yy = 0 To 8
                                        If InputArray(xx, yy).Text <> "" Then
                                            InputArray(xx, yy).Tag = ""
                                            CellReplacer(xx, yy, InputArray(xx, yy).Text, "")
                                        End If
                                    Next
                                Next
                            ElseIf InputArray(x, y).Text <> "" Then
                                InputArray(x, y).Tag = ""
                                CellReplacer(x, y, InputArray(x, y).Text, "")
                            End If
                        ElseIf FoundAt = 0 And InputArray(x, y).Text <> "" Then
                            ' SettingText stops the clearing assignment from re-entering this handler
                            ' and starting a full rebuild, except in a filled cell (empty Tag) whose
                            ' digit was overwritten: the rebuild gives the old digit back to its peers.
                            SettingText = InputArray(x, y).Tag <> ""
                            InputArray(x, y).Text = ""
                            SettingText = False
                        ElseIf FoundAt > 0 Then
                            If InputArray(x, y).Text <> "" Then
                                ' An allowed digit fills the cell: its Tag is emptied and the
                                ' digit is removed from the Tags of its row, column and box peers.
                                InputArray(x, y).Tag = ""
                                CellReplacer(x, y, InputArray(x, y).Text, "")
                            End If
                        End If
                    End If
                Next y
            Next x
        End If
    End Sub
    Private Sub Input_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        For x = 0 To 8
            For y = 0 To 8
                If InputArray(x, y).Name = sender.name Then
                    ' An empty Tag means the cell is filled, so its digit is shown instead of
                    ' candidates.
                    If InputArray(x, y).Tag <> "" Then
                        ToolStripLabel.Text = "Choice Left : " & InputArray(x, y).Tag
                    Else
                        ToolStripLabel.Text = "Choice Left : " & InputArray(x, y).Text
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Replaces OldValue by NewValue in the Tag of every cell sharing row x, column y or the 3x3
    ''' box of (x, y); with NewValue empty this strikes a digit. The box is picked from the ranges
    ''' 0-2, 3-5 and 6-8 of each index, so (4, 7) updates rows 3 to 5 and columns 6 to 8. Cells in
    ''' both the row or column and the box are visited twice, and the second Replace then finds
    ''' nothing left to change.
    ''' </summary>
    Private Sub CellReplacer(ByVal x As Integer, ByVal y As Integer, ByVal OldValue As String, ByVal NewValue As String)
        For i = 0 To 8
            InputArray(x, i).Tag = Replace(InputArray(x, i).Tag, OldValue, NewValue)
            InputArray(i, y).Tag = Replace(InputArray(i, y).Tag, OldValue, NewValue)
        Next
        If x >= 0 And x <= 2 Then
            If y >= 0 And y <= 2 Then
                For i = 0 To 2
                    For j = 0 To 2
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 3 And y <= 5 Then
                For i = 0 To 2
                    For j = 3 To 5
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 6 And y <= 8 Then
                For i = 0 To 2
                    For j = 6 To 8
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            End If
        ElseIf x >= 3 And x <= 5 Then
            If y >= 0 And y <= 2 Then
                For i = 3 To 5
                    For j = 0 To 2
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 3 And y <= 5 Then
                For i = 3 To 5
                    For j = 3 To 5
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 6 And y <= 8 Then
                For i = 3 To 5
                    For j = 6 To 8
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            End If
        ElseIf x >= 6 And x <= 8 Then
            If y >= 0 And y <= 2 Then
                For i = 6 To 8
                    For j = 0 To 2
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 3 And y <= 5 Then
                For i = 6 To 8
                    For j = 3 To 5
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            ElseIf y >= 6 And y <= 8 Then
                For i = 6 To 8
                    For j = 6 To 8
                        InputArray(i, j).Tag = Replace(InputArray(i, j).Tag, OldValue, NewValue)
                    Next
                Next
            End If
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveFileDialog.ShowDialog()
    End Sub
    Private Sub SaveFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog.FileOk
        ' Field InputXY carries the text of InputArray(X, Y). The fields are set on a ValueType box,
        ' which Visual Basic passes as it is, and the box is copied back.
        Dim Grid As ValueType = DorririoSudokuGenStructure
        For x = 0 To 8
            For y = 0 To 8
                ' Fields use 0-based indices, so the cell named Input11 on screen is written to
                ' field Input00.
                GetType(DorririoSudokuGenStruct).GetField("Input" & x & y).SetValue(Grid, InputArray(x, y).Text)
            Next
        Next
        DorririoSudokuGenStructure = Grid
        ' FileOk is raised only after the user confirms a file in the dialog, so FileName holds
        ' the chosen path here.
        DorririoSudokuGenXMLDoc.WriteXmlFile(SaveFileDialog.FileName, DorririoSudokuGenStructure)
    End Sub
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        OpenFileDialog.ShowDialog()
    End Sub
    Private Sub OpenFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog.FileOk
        FileDocument = OpenFileDialog.FileName
        DorririoSudokuGenXMLDoc.ReadXmlFile(FileDocument, DorririoSudokuGenStructure)
        ' Each digit is set as if typed, so Input_TextChanged strikes it from its peers.
        ClearBoard()
        ' Cells are set in row-major order, so a loaded digit that clashes with one placed earlier
        ' is no longer a candidate and the handler clears it.
        For x = 0 To 8
            For y = 0 To 8
                InputArray(x, y).Text = GetType(DorririoSudokuGenStruct).GetField("Input" & x & y).GetValue(DorririoSudokuGenStructure)
            Next
        Next
    End Sub
    Private Sub ClearBoardToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearBoardToolStripMenuItem1.Click
        ClearBoard()
    End Sub
    ''' <summary>
    ''' End stops the whole program at once rather than closing just this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
    Private Sub ClearBoard()
        ' SettingText keeps the 81 text clears from each starting a full candidate rebuild in
        ' Input_TextChanged; the Tags are reset directly instead, and BackColor removes any hint
        ' colouring.
        SettingText = True
        For x = 0 To 8
            For y = 0 To 8
                InputArray(x, y).Text = ""
                InputArray(x, y).Tag = "123456789"
                InputArray(x, y).BackColor = Color.White
            Next
        Next
        SettingText = False
    End Sub
    Private Sub NewGame(ByVal Level As String)
        ClearBoard()
    End Sub

#End Region

#Region "Toolstrip"


    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveFileDialog.ShowDialog()
    End Sub
    Private Sub OpenToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        OpenFileDialog.ShowDialog()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ClearBoard()
    End Sub

#End Region

    Private Sub HintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HintToolStripMenuItem.Click
        Dim CandidateCount As Integer
        For x = 0 To 8
            For y = 0 To 8
                ' A cell with exactly one candidate turns red; filled cells (empty Tag) and cells
                ' with several candidates turn white, so each click recolours the whole board from
                ' the current Tags.
                CandidateCount = Len(InputArray(x, y).Tag)
                If CandidateCount = 1 Then
                    InputArray(x, y).BackColor = Color.Red
                ElseIf CandidateCount = 0 Or CandidateCount > 1 Then
                    InputArray(x, y).BackColor = Color.White
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills only cells with exactly one candidate, repeating passes so that cells narrowed by
    ''' earlier fills are picked up; no guessing is done.
    ''' </summary>
    Private Sub SolveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SolveToolStripMenuItem.Click
        Dim CandidateCount As Integer
        Dim VisitsSinceFill As Integer
        Dim DoneCount As Integer
        ' DoneCount counts cells with an empty Tag in the current pass, and 81 ends the loop.
        ' VisitsSinceFill counts unfilled-cell visits since the last cell was filled, so the loop
        ' also ends once it reaches 100: a whole pass has then filled nothing.
        Do Until DoneCount = 81 Or VisitsSinceFill >= 100
            ' VisitsSinceFill is not reset between passes: with 60 blank cells and no fills it
            ' reaches 60 after one pass and 120 after the next, ending the loop, while with 10
            ' blanks it takes ten passes without a fill.
            DoneCount = 0
            For x = 0 To 8
                For w = 0 To 8
                    CandidateCount = Len(InputArray(x, w).Tag)
                    If CandidateCount = 1 Then
                        ' Setting Text runs Input_TextChanged, which finds the digit at position 1
                        ' of the Tag, empties the Tag and strikes the digit from its peers, so
                        ' later cells in this same pass may already be down to one candidate.
                        InputArray(x, w).Text = InputArray(x, w).Tag
                        InputArray(x, w).Tag = ""
                        VisitsSinceFill = 0
                    End If
                    ' A blank cell whose candidates have all been struck also has an empty Tag, so
                    ' it is counted here too, and DoneCount can reach 81 with blanks left.
                    If InputArray(x, w).Tag = "" Then
                        DoneCount = DoneCount + 1
                    Else
                        VisitsSinceFill = VisitsSinceFill + 1
                    End If

                Next
            Next
        Loop
    End Sub
End Class
