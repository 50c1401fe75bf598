''' <summary>
''' Each test makes RSG as the program does and shows it, so that RSG_Load builds the board, then
''' sets cell text as typing does and clicks the menu items and toolbar buttons.
''' </summary>
Public Class RSGTests
    ''' <summary>
    ''' Rows of a puzzle that the tests type in, with "0" marking a blank cell; Solution is the
    ''' finished grid that the Solve test expects from both Puzzle and SlowPuzzle.
    ''' </summary>
    ReadOnly Puzzle() As String = {"008510436", "509006200", "430000009", "780100062", "190000080", "060005104", "850003000", "040027801", "007001940"}
    ReadOnly SlowPuzzle() As String = {"270500406", "000436208", "000000009", "700004000", "090002000", "000780104", "050900607", "903000000", "600000040"}
    ReadOnly Solution() As String = {"278519436", "519436278", "436278519", "785194362", "194362785", "362785194", "851943627", "943627851", "627851943"}

    Private Function NewBoard() As RSG
        Dim Form As New RSG
        Form.Show()
        Return Form
    End Function
    ''' <summary>
    ''' InputArray is indexed (row, column), since x picks the string and y picks the character;
    ''' blank cells are skipped and keep what they already hold.
    ''' </summary>
    Private Sub TypeBoard(ByVal Form As RSG, ByVal Rows() As String)
        For x = 0 To 8
            For y = 0 To 8
                If Rows(x)(y) <> "0" Then Form.InputArray(x, y).Text = Rows(x)(y)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Concatenates the cells row by row, so a full board gives 81 characters and an empty cell
    ''' adds nothing.
    ''' </summary>
    Private Function BoardText(ByVal Form As RSG) As String
        Dim Text As String = ""
        For x = 0 To 8
            For y = 0 To 8
                Text = Text & Form.InputArray(x, y).Text
            Next
        Next
        Return Text
    End Function
    Private Sub AssertEmptyBoard(ByVal Form As RSG)
        For x = 0 To 8
            For y = 0 To 8
                Assert.Equal("", Form.InputArray(x, y).Text)
                ' A Tag of "123456789" means the cell still allows every digit.
                Assert.Equal("123456789", Form.InputArray(x, y).Tag)
            Next
        Next
    End Sub
    Private Sub RaiseFileOk(ByVal Dialog As FileDialog, ByVal FileName As String)
        Dialog.FileName = FileName
        ' OnFileOk is protected in FileDialog, so reflection raises FileOk with the chosen
        ' FileName without showing the dialog, and the form's handler runs as if the user had
        ' confirmed.
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Dialog, New Object() {New System.ComponentModel.CancelEventArgs})
    End Sub

    <Fact>
    Public Sub LoadBuildsAnEmptyBoardOfSizedCellsInFrontOfTheBars()
        Using Form As RSG = NewBoard()
            AssertEmptyBoard(Form)
            For x = 0 To 8
                For y = 0 To 8
                    Dim Cell As TextBox = Form.InputArray(x, y)
                    Assert.Equal(New Size(22, 20), Cell.Size)
                    ' The strict comparisons require a gap between neighbouring cells.
                    If y > 0 Then Assert.True(Form.InputArray(x, y - 1).Right < Cell.Left)
                    If x > 0 Then Assert.True(Form.InputArray(x - 1, y).Bottom < Cell.Top)
                    For Each Bar As TextBox In New TextBox() {Form.TextBox1, Form.TextBox2, Form.TextBox3, Form.TextBox4}
                        ' A lower child index is higher in z-order, so every cell must sit in
                        ' front of the four bar text boxes.
                        Assert.True(Form.Controls.GetChildIndex(Cell) < Form.Controls.GetChildIndex(Bar))
                    Next
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TypedDigitIsKeptAndStruckFromItsPeersWhileRepeatsAndLettersAreCleared()
        Using Form As RSG = NewBoard()
            ' Cell (4,7) has peer (4,0) in its row, (0,7) in its column and (3,6) in its box;
            ' (3,5) lies in another box and keeps all nine digits.
            Form.InputArray(4, 7).Text = "5"
            Assert.Equal("5", Form.InputArray(4, 7).Text)
            ' VB's = treats Nothing and an empty string as equal, so this passes whether Tag was
            ' set to "" or to Nothing.
            Assert.True(Form.InputArray(4, 7).Tag = "")
            Assert.Equal("12346789", Form.InputArray(4, 0).Tag)
            Assert.Equal("12346789", Form.InputArray(0, 7).Tag)
            Assert.Equal("12346789", Form.InputArray(3, 6).Tag)
            Assert.Equal("123456789", Form.InputArray(3, 5).Tag)
            ' Repeating 5 in the same row or the same box, or typing a letter, leaves the cell
            ' empty.
            Form.InputArray(4, 0).Text = "5"
            Form.InputArray(5, 8).Text = "5"
            Form.InputArray(0, 0).Text = "a"
            Assert.Equal("", Form.InputArray(4, 0).Text)
            Assert.Equal("", Form.InputArray(5, 8).Text)
            Assert.Equal("", Form.InputArray(0, 0).Text)
            ' Typing 3 over the 5 first clears the cell and gives 5 back to its peers; only a
            ' second entry keeps the 3.
            Form.InputArray(4, 7).Text = "3"
            Assert.Equal("", Form.InputArray(4, 7).Text)
            Assert.Equal("123456789", Form.InputArray(4, 0).Tag)
            Form.InputArray(4, 7).Text = "3"
            Assert.Equal("3", Form.InputArray(4, 7).Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingADigitRebuildsEveryCandidateFromTheBoard()
        Using Form As RSG = NewBoard()
            TypeBoard(Form, Puzzle)
            ' With the 8 removed, (0,2) sees 1, 3, 4, 5, 6 in its row, 9, 7 in its column and 5,
            ' 9, 4, 3 in its box, which leaves "28". Cell (0,0) still sees an 8 in its column, so
            ' it stays "2".
            Form.InputArray(0, 2).Text = ""
            Assert.Equal("28", Form.InputArray(0, 2).Tag)
            Assert.Equal("2", Form.InputArray(0, 0).Tag)
            Assert.Equal("7", Form.InputArray(6, 8).Tag)
            Assert.Equal("5", Form.InputArray(7, 7).Tag)
            Assert.Equal("2", Form.InputArray(8, 1).Tag)
            ' (8,2) holds a 7, so it has no candidates.
            Assert.True(Form.InputArray(8, 2).Tag = "")
        End Using
    End Sub

    <Fact>
    Public Sub HoverShowsTheCandidatesOrTheDigit()
        Using Form As RSG = NewBoard()
            Dim Hover As MethodInfo = GetType(Control).GetMethod("OnMouseHover", BindingFlags.NonPublic Or BindingFlags.Instance)
            Form.InputArray(0, 0).Text = "5"
            Hover.Invoke(Form.InputArray(0, 1), New Object() {EventArgs.Empty})
            ' An empty cell shows its Tag after the label text, and a filled cell shows its digit.
            Assert.Equal("Choice Left : 12346789", Form.ToolStripLabel.Text)
            Hover.Invoke(Form.InputArray(0, 0), New Object() {EventArgs.Empty})
            Assert.Equal("Choice Left : 5", Form.ToolStripLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HintTurnsSingleCandidateCellsRedAndOthersWhite()
        Using Form As RSG = NewBoard()
            TypeBoard(Form, Puzzle)
            Form.HintToolStripMenuItem.PerformClick()
            ' (0,0) and (8,1) each have only the candidate 2. (0,1) has 2 and 7, and (0,2) is
            ' filled, so both stay white.
            Assert.Equal(Color.Red, Form.InputArray(0, 0).BackColor)
            Assert.Equal(Color.Red, Form.InputArray(8, 1).BackColor)
            Assert.Equal(Color.White, Form.InputArray(0, 1).BackColor)
            Assert.Equal(Color.White, Form.InputArray(0, 2).BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ClearBoardAndNewEmptyTheBoard()
        Using Form As RSG = NewBoard()
            TypeBoard(Form, Puzzle)
            Form.HintToolStripMenuItem.PerformClick()
            Form.ClearBoardToolStripMenuItem1.PerformClick()
            AssertEmptyBoard(Form)
            Assert.Equal(Color.White, Form.InputArray(0, 0).BackColor)
            TypeBoard(Form, Puzzle)
            ' The toolbar New button has the same emptying effect as Clear Board.
            Form.NewToolStripButton.PerformClick()
            AssertEmptyBoard(Form)
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesBackTheBoard()
        Dim FileName As String = System.IO.Path.GetTempFileName()
        Using Form As RSG = NewBoard()
            Form.InputArray(0, 0).Text = "1"
            Form.InputArray(0, 8).Text = "2"
            Form.InputArray(4, 7).Text = "3"
            RaiseFileOk(Form.SaveFileDialog, FileName)
            Dim Saved As XElement = XElement.Load(FileName)
            ' Each cell is stored under "Input" followed by its row and column, and empty cells
            ' are written as empty elements.
            Assert.Equal("1", Saved.Element("Input00").Value)
            Assert.Equal("2", Saved.Element("Input08").Value)
            Assert.Equal("3", Saved.Element("Input47").Value)
            Assert.Equal("", Saved.Element("Input74").Value)
            Form.ClearBoardToolStripMenuItem1.PerformClick()
            Form.InputArray(8, 8).Text = "9"
            ' Opening replaces the whole board, so the 9 typed after the save is lost.
            RaiseFileOk(Form.OpenFileDialog, FileName)
            Assert.Equal("1", Form.InputArray(0, 0).Text)
            Assert.Equal("2", Form.InputArray(0, 8).Text)
            Assert.Equal("3", Form.InputArray(4, 7).Text)
            Assert.Equal("", Form.InputArray(8, 8).Text)
            ' The candidates are rebuilt after loading, so the 3 in row 4 is struck from (4,1).
            Assert.Equal("12456789", Form.InputArray(4, 1).Tag)
        End Using
        System.IO.File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub SolveFillsWhatSingleCandidatesFinishAndReturnsOnAnEmptyBoard()
        Using Form As RSG = NewBoard()
            ' Solving an empty board changes nothing.
            Form.SolveToolStripMenuItem.PerformClick()
            AssertEmptyBoard(Form)
            TypeBoard(Form, Puzzle)
            Form.SolveToolStripMenuItem.PerformClick()
            Assert.Equal(String.Join("", Solution), BoardText(Form))
            Form.ClearBoardToolStripMenuItem1.PerformClick()
            TypeBoard(Form, SlowPuzzle)
            Form.SolveToolStripMenuItem.PerformClick()
            Assert.Equal(String.Join("", Solution), BoardText(Form))
        End Using
    End Sub
End Class
