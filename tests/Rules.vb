''' <summary>
''' The rules the jobs rest on: the level file's refusals, the grid and slot rules of PlayArea, and
''' the enemy and object look-ups.
''' </summary>
Public Class Rules

    <Fact>
    Public Sub LoadLevelsRefusesAMissingFileALongLineNoMapsAndACutShortMap()
        Dim editor = OpenEditor()
        Dim line = """" & New String("#"c, 100) & """" & vbCrLf
        ' Each case is a path and the start of the expected message: a missing file, a line of 101
        ' bytes, three lines (fewer than one map's five), and eight lines (one map and three
        ' more).
        Dim cases = {({Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")), "File not found-- "}),
                     ({WriteLevel("LONG.DAT", """" & New String("#"c, 101) & """"), "Invalid data file -- line > 100"}),
                     ({WriteLevel("NONE.DAT", line & line & line), "Invalid data file (mapOffset)"}),
                     ({WriteLevel("SHORT.DAT", String.Concat(Enumerable.Repeat(line, 8))), "Invalid data file (colOffset)"})}
        For Each refused In cases
            Dim result As Object = Nothing
            ' LoadLevels returns its Boolean through CallHidden, while Answering closes the single
            ' message box it raises.
            Dim said = Answering(Sub() result = CallHidden(editor, "LoadLevels", refused(0)))
            Assert.False(CBool(result))
            Assert.StartsWith("ERROR!: Error: " & refused(1), Assert.Single(said))
        Next
    End Sub

    <Fact>
    Public Sub GetBoxClampsPixelsToTheGrid()
        ' Pixels are divided by 8 and clamped to 0..79 on X: 100 gives 12, 640 gives 80, clamped
        ' to 79.
        Assert.Equal({0, 12, 79}, {PlayArea.GetBoxX(-1), PlayArea.GetBoxX(100), PlayArea.GetBoxX(640)})
        ' Y clamps to 0..46, so 376 gives 47, clamped to 46.
        Assert.Equal({0, 12, 46}, {PlayArea.GetBoxY(-1), PlayArea.GetBoxY(100), PlayArea.GetBoxY(376)})
    End Sub

    <Fact>
    Public Sub RemoveEntryAtSkipsTheEdgesAndClearsTheHighestMatchingSlotWhichGetEmptyEntryThenFinds()
        Dim table = Map({60, 145, 140, 35, 35}, {36, 150, 150, 35, 35}, {72, 145, 140, 38, 35})
        ' GetEmptyEntry returns the first slot whose code is '#', here 3.
        Assert.Equal(3, PlayArea.GetEmptyEntry(table))
        ' A zero X gives -2 and a zero Y gives -3, and a position no entry starts at gives -1;
        ' none of these changes the table.
        Assert.Equal(-2, PlayArea.RemoveEntryAt(table, XY(0, 140)))
        Assert.Equal(-3, PlayArea.RemoveEntryAt(table, XY(145, 0)))
        Assert.Equal(-1, PlayArea.RemoveEntryAt(table, XY(170, 170)))
        Assert.Equal(Map({60, 145, 140, 35, 35}, {36, 150, 150, 35, 35}, {72, 145, 140, 38, 35}), table)

        ' Slots 0 and 2 both start at 145,140, and only the higher one, 2, is cleared and
        ' returned.
        Assert.Equal(2, PlayArea.RemoveEntryAt(table, XY(145, 140)))
        Assert.Equal(Map({60, 145, 140, 35, 35}, {36, 150, 150, 35, 35}), table)
        Assert.Equal(2, PlayArea.GetEmptyEntry(table))
        table = Map({60, 35, 35, 35, 35})
        ' A start of 35,35 still matches, and the cleared table is all '#'.
        Assert.Equal(0, PlayArea.RemoveEntryAt(table, XY(35, 35)))
        Assert.Equal(Map(), table)
        ' With no free slot the result is 100, one past the last slot.
        Assert.Equal(100, PlayArea.GetEmptyEntry(Map(Enumerable.Repeat(New Byte() {36, 140, 140, 35, 35}, 100).ToArray())))
    End Sub

    <Fact>
    Public Sub GetFullXYOrdersTheCornersOnEachAxis()
        ' Both orders of the same two corners must give the same rectangle, taking the smaller and
        ' larger value on each axis.
        For Each corners In {({XY(10, 5), XY(3, 9)}), ({XY(3, 9), XY(10, 5)})}
            Dim rectangle = PlayArea.GetFullXY(corners(0), corners(1))
            Assert.Equal({3, 5, 10, 9}, {rectangle.startXY.X, rectangle.startXY.Y, rectangle.endXY.X, rectangle.endXY.Y})
        Next
    End Sub

    <Fact>
    Public Sub GetEnemyFindsATurretOnABodyOrALoneTurretAndRefusesTheRest()
        Dim enemies() As _RobomazePic = Nothing
        BuildEnemies.BuildRobomazeEnemies(enemies)
        Dim pair = BuildEnemies.GetEnemy(47, enemies)
        ' Code 47 splits into 4 and 7 with a 4 by 6 cell box; 105 gives 10 and 5 with a 4 by 4
        ' box.
        Assert.Equal({4, 7, 4, 6}, {pair.codeH, pair.codeL, pair.boxWidth, pair.boxHeight})
        Dim lone = BuildEnemies.GetEnemy(105, enemies)
        Assert.Equal({10, 5, 4, 4}, {lone.codeH, lone.codeL, lone.boxWidth, lone.boxHeight})
        For Each refused In {34, 189, 49, 188}
            Dim refusal = BuildEnemies.GetEnemy(refused, enemies)
            ' A refused code gives 255 and 255 with the 4 by 6 box.
            Assert.Equal({255, 255, 4, 6}, {refusal.codeH, refusal.codeL, refusal.boxWidth, refusal.boxHeight})
        Next
    End Sub

    <Fact>
    Public Sub GetObjectPicksTheVariantOf68_69And72AndGivesTheErrorImageOtherwise()
        Dim objects() As _RobomazeObject = Nothing
        BuildObjects.BuildRobomazeObjects(objects)
        For Each found In {({68, 35}), ({69, 40}), ({72, 44})}
            Dim picture = BuildObjects.GetObject(found(0), found(1), objects)
            Assert.Equal(found, {picture.codeH, picture.codeL})
            ' The pictures are indexed by code minus 36 and variant minus 35, so 72 with variant
            ' 44 is objects(36).pics(9).
            Assert.Same(objects(found(0) - 36).pics(found(1) - 35).pic, picture.pic)
        Next
        ' Code 60 with 35, and 72 with a variant below 35 or above 44, are all refused with a
        ' picture tagged 72 and 0.
        For Each refused In {({60, 35}), ({72, 34}), ({72, 45})}
            Dim picture = BuildObjects.GetObject(refused(0), refused(1), objects)
            Assert.Equal({72, 0}, {picture.codeH, picture.codeL})
        Next
    End Sub

    Private Shared Function XY(x As Byte, y As Byte) As _XY
        Return New _XY With {.X = x, .Y = y}
    End Function
End Class
