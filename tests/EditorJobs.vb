''' <summary>
''' One test for each job of the editor, through Form1 as the program joins it.
''' </summary>
Public Class EditorJobs
    ''' <summary>
    ''' The tests expect this colour at the middle of a cell that a wall, object, pickup or enemy
    ''' covers in the drawn play area, and Black at an empty cell.
    ''' </summary>
    Private Shared ReadOnly Grey As Integer = Color.FromArgb(128, 128, 128).ToArgb()
    Private Shared ReadOnly Black As Integer = Color.Black.ToArgb()

    ''' <summary>
    ''' Map 1: a wall over cells (0..2, 0..1), object 60 at (10,5), pickup 72 variant 38 at (15,15)
    ''' and enemy 47 at (25,5); map 2: object 36 at (5,5).
    ''' </summary>
    Private Shared Function TwoMaps() As Byte()(,)
        ' Each entry is code, start X, start Y, end X, end Y, and coordinates are the cell plus
        ' 135, so 145,140 is cell (10,5); 35 ('#') fills end fields that are not used.
        Return {Map({37, 135, 135, 137, 136}, {60, 145, 140, 35, 35}, {72, 150, 150, 38, 35}, {77, 160, 140, 47, 35}),
                Map({36, 140, 140, 35, 35})}
    End Function

    ''' <summary>
    ''' Loads both maps, plus an optional tail after the last line, into a new editor; no message
    ''' box may appear, because any box here means the load was refused.
    ''' </summary>
    Private Shared Function Loaded(Optional tail As String = "") As Form1
        Dim editor = OpenEditor()
        Assert.Empty(LoadFile(editor, WriteLevel("LEVEL1.DAT", LevelBytes(TwoMaps(), tail))))
        Return editor
    End Function

    <Fact>
    Public Sub StartFillsThePalettesSelectsTheFirstWallAndRemembersTheLastFile()
        Dim editor = OpenEditor()
        ' Each palette grid has a fixed row count, the first wall code is selected at start, and
        ' the map panel stays disabled until a file loads.
        Assert.Equal({23, 38, 10, 37, 1}, {editor.dgWalls.RowCount, editor.dgObjects.RowCount, editor.dgPickups.RowCount, editor.dgEnemies.RowCount, editor.dgOther.RowCount})
        Assert.Equal("37", editor.tbCurrentCode.Text)
        Assert.False(editor.pnlMapArea.Enabled)

        ' WriteDefaultFile records the dialog's file name in the folder OpenEditor made current,
        ' and the next editor's Load must split it back into a directory and a bare name.
        Dim level = WriteLevel("LEVEL9.DAT", LevelBytes(TwoMaps()))
        editor.OpenFileDialog1.FileName = level
        files.WriteDefaultFile()
        Dim restarted = OpenEditor()
        Assert.Equal(Path.GetDirectoryName(level), restarted.OpenFileDialog1.InitialDirectory)
        Assert.Equal("LEVEL9.DAT", restarted.OpenFileDialog1.FileName)
    End Sub

    <Fact>
    Public Sub LoadReadsEveryMapDrawsTheFirstAndRefusesAnOpenQuote()
        Dim editor = Loaded()
        Dim maps = LoadedMaps(editor)
        Assert.Equal(2, maps.Length)
        ' The tables must come back byte for byte, with row 0 as codes and rows 1 to 4 as
        ' coordinates.
        Assert.Equal(TwoMaps()(0), maps(0).bData)
        Assert.Equal(TwoMaps()(1), maps(1).bData)
        Assert.Equal("1", editor.lblMapNum.Text)
        Assert.True(editor.pnlMapArea.Enabled)
        ' Cell (2,1) is the far corner of the wall's stored rectangle, so the wall is drawn
        ' through its end cell and not only its start.
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 2, 1))
        ' Enemy 47 has a 4 by 6 cell box (see GetEnemy in Rules), so from (25,5) it reaches
        ' (28,10).
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 28, 10))
        ' Only the current map is drawn, so map 2's object at (5,5) leaves that cell black while
        ' map 1 is shown.
        Assert.Equal(Black, ColourAt(editor.picPlayArea.Image, 5, 5))

        ' The second map is five quoted lines with no bytes between the quotes.
        Dim shortLines = WriteLevel("LEVEL4.DAT", LevelBytes({TwoMaps()(0)}, String.Concat(Enumerable.Repeat("""""" & vbCrLf, 5))))
        Assert.Empty(LoadFile(editor, shortLines))
        ' Empty lines load without a message, and the unread bytes stay zero rather than becoming
        ' '#'.
        Assert.Equal(New Byte(4, 99) {}, LoadedMaps(editor)(1).bData)

        ' The last line opens a quote and reaches the end of the file without closing it.
        Dim broken = WriteLevel("LEVEL2.DAT", LevelBytes({TwoMaps()(0)}, """###"))
        Dim said = LoadFile(editor, broken)
        Assert.Equal({"ERROR!: Error: Invalid data file (rowIn) -- ended file in row, make sure all lines end with a quote..."}, said)
        Assert.False(editor.pnlMapArea.Enabled)
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapRoundTheMaps()
        Dim editor = Loaded()
        editor.btnNext.PerformClick()
        Assert.Equal("2", editor.lblMapNum.Text)
        ' Map 2's object now shows at (5,5).
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 5, 5))
        editor.btnNext.PerformClick()
        Assert.Equal("1", editor.lblMapNum.Text)
        editor.btnPrev.PerformClick()
        Assert.Equal("2", editor.lblMapNum.Text)
        ' The label counts from 1 while globals.mapNum counts from 0, so label "2" is index 1.
        Assert.Equal(1, Robomaze_2_Level_Editor.globals.mapNum)
    End Sub

    <Fact>
    Public Sub APaletteClickSelectsCodeEndXAndPicture()
        Dim editor = OpenEditor()
        Pick(editor.dgPickups, 3)
        Assert.Equal("72", editor.tbCurrentCode.Text)
        ' The pickup row gives its variant as the end X as well as the code.
        Assert.Equal("38", editor.tbCurrentEndX.Text)
        Dim selection As _RobomazeSelection = HiddenField(editor, "RobomazeSelection")
        Assert.Equal({CByte(72), CByte(38)}, {selection.code, selection.endX})
        ' The selection keeps the grid cell's own image object, not a copy.
        Assert.Same(editor.dgPickups.Rows(3).Cells(0).Value, selection.pic)
        Assert.Equal(selection.pic.Size, editor.picCurrentSelection.Image.Size)
    End Sub

    <Fact>
    Public Sub HoverShowsTheCellAndPreviewsOnACopy()
        Dim editor = Loaded()
        Mouse(editor, "OnMouseMove", MouseButtons.None, 20, 10)
        Assert.Equal("20 10", editor.tbLocation.Text)
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 20, 10))
        ' The hover preview is drawn on the shown image, while bmpPlayArea keeps the undrawn map.
        Assert.Equal(Black, ColourAt(CType(HiddenField(editor, "bmpPlayArea"), Bitmap), 20, 10))

        Dim shown = editor.picPlayArea.Image
        Mouse(editor, "OnMouseMove", MouseButtons.None, 21, 10)
        ' Moving to the next cell disposes of the previous preview, and GDI+ throws on reading a
        ' disposed image's size.
        Assert.Throws(Of ArgumentException)(Function() shown.Width)
    End Sub

    <Fact>
    Public Sub AClickPlacesTheSelectionInTheFirstFreeSlotUnlessTheMapIsFull()
        Dim editor = Loaded()
        Pick(editor.dgPickups, 3)
        Mouse(editor, "OnMouseDown", MouseButtons.Left, 30, 20)
        ' Slots 0 to 3 are used, so the pickup goes to slot 4 at 30+135, 20+135, with its variant
        ' 38 as end X.
        Assert.Equal({72, 165, 155, 38, 35}, Slot(editor, 4))
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 30, 20))

        ' Each entry is slot, code, end X, end Y: codes 75 and 76 fill their end fields with these
        ' values, not '#', and take slots 5 and 6 in turn.
        For Each slotCodeEnds In {({5, 75, 136, 180}), ({6, 76, 135, 207})}
            Pick(editor.dgObjects, RowOf(editor.dgObjects, slotCodeEnds(1)))
            Mouse(editor, "OnMouseDown", MouseButtons.Left, 40, 20)
            Assert.Equal({slotCodeEnds(1), 175, 155, slotCodeEnds(2), slotCodeEnds(3)}, Slot(editor, slotCodeEnds(0)))
        Next
        Pick(editor.dgEnemies, 0)
        ' (79,46) is the bottom-right cell, stored as 214,181.
        Mouse(editor, "OnMouseDown", MouseButtons.Left, 79, 46)
        Assert.Equal({77, 214, 181, 35, 35}, Slot(editor, 7))
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 79, 46))

        ' 100 objects at cells (i mod 50, i \ 50), so i = 73 is at 158,141; no slot is left free.
        Dim full = Enumerable.Range(0, 100).Select(Function(i) New Byte() {60, CByte(135 + i Mod 50), CByte(140 + i \ 50), 35, 35}).ToArray()
        Assert.Empty(LoadFile(editor, WriteLevel("LEVEL3.DAT", LevelBytes({Map(full)}))))
        Pick(editor.dgObjects, 0)
        Dim said = Answering(Sub() Mouse(editor, "OnMouseDown", MouseButtons.Left, 30, 20))
        Assert.Equal({"ERROR!: Error: All 100 slots in this map are being used. Please remove some items from the map."}, said)
        ' The refused click leaves the table unchanged.
        Assert.Equal(Map(full), LoadedMaps(editor)(0).bData)
    End Sub

    <Fact>
    Public Sub PressAndReleaseDrawOneWallOverTheOrderedRectangle()
        Dim editor = Loaded()
        Pick(editor.dgWalls, 2)
        Mouse(editor, "OnMouseDown", MouseButtons.Left, 35, 30)
        ' The release corner is above and right of the press corner, so the corners must be
        ' ordered on each axis.
        Mouse(editor, "OnMouseUp", MouseButtons.Left, 40, 25)
        ' Wall row 2 is code 39, and the rectangle runs from (35,25) to (40,30).
        Assert.Equal({39, 170, 160, 175, 165}, Slot(editor, 4))
        ' Slot 5 is still '#', so a press and release adds one entry, not one per cell.
        Assert.Equal(35, LoadedMaps(editor)(0).bData(0, 5))
        Assert.Equal(Grey, ColourAt(editor.picPlayArea.Image, 37, 27))
    End Sub

    <Fact>
    Public Sub TheEraseToolClearsTheSlotUnderTheCell()
        Dim editor = Loaded()
        ' The single row of dgOther is the erase tool.
        Pick(editor.dgOther, 0)
        Mouse(editor, "OnMouseDown", MouseButtons.Left, 27, 9)
        ' (27,9) is inside enemy 47's box, which starts at (25,5), so the erase finds the enemy by
        ' its box and not only by its start cell.
        Assert.Equal({35, 35, 35, 35, 35}, Slot(editor, 3))
        Assert.Equal({60, 145, 140, 35, 35}, Slot(editor, 1))
        Assert.Equal(Black, ColourAt(editor.picPlayArea.Image, 27, 9))
    End Sub

    <Fact>
    Public Sub ARightClickShowsTheSlotsRawBytes()
        Dim editor = Loaded()
        ' (11,6) is not the object's start cell (10,5), so a right click also finds an entry
        ' anywhere in its box.
        Dim said = Answering(Sub() Mouse(editor, "OnMouseDown", MouseButtons.Right, 11, 6))
        Assert.Equal(1, said.Count)
        Assert.StartsWith("Raw Data View: ", said(0))
        Assert.Contains("start:" & vbTab & vbTab & "145" & vbTab & "140", said(0))
        Assert.EndsWith("entry: 1" & vbCrLf & "code: 60", said(0))
    End Sub

    <Fact>
    Public Sub SaveWritesWhatReadsBackByteForByte()
        ' The tail byte 26 follows the last map line, and the save must write it back.
        Dim editor = Loaded(ChrW(26))
        Pick(editor.dgObjects, 0)
        Mouse(editor, "OnMouseDown", MouseButtons.Left, 30, 20)
        Assert.Equal({"Save: Save complete!"}, Answering(AddressOf editor.btnSave.PerformClick))

        Dim edited = TwoMaps()
        ' Object row 0 is code 36, and the click at (30,20) puts it into the first free slot, 4.
        Dim placed = {36, 165, 155, 35, 35}
        For row = 0 To 4
            edited(0)(row, 4) = placed(row)
        Next
        ' tbFName holds the path of the loaded file, which the save writes over.
        Assert.Equal(LevelBytes(edited, ChrW(26)), File.ReadAllBytes(editor.tbFName.Text))
    End Sub

    Private Shared Function Slot(editor As Form1, number As Integer) As Integer()
        ' Reads the five bytes of a slot in the map that globals.mapNum selects.
        Dim data = LoadedMaps(editor)(CInt(Robomaze_2_Level_Editor.globals.mapNum)).bData
        Return Enumerable.Range(0, 5).Select(Function(row) CInt(data(row, number))).ToArray()
    End Function

    Private Shared Function RowOf(grid As DataGridView, code As Integer) As Integer
        ' Column 1 of a palette grid holds the code.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(1).Value) = code).Index
    End Function
End Class
