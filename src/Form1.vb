' Edits level files in which each map is five quoted lines of up to 100 bytes, holding a code, a
' start X/Y and an end X/Y for each of 100 slots. LoadLevels parses the chosen file into
' RobomazeData.maps, and SaveMaps writes the maps back in the same quoted layout. DrawMap paints
' one map onto bmpPlayArea and rebuilds a per-cell lookup from each screen cell to the start
' coordinates of the slot that covers it. The grids set RobomazeSelection through dgClick, and the
' play-area mouse handlers then preview, place, inspect or erase entries, calling DrawMap after
' each change so the lookup and emptyEntry stay current. The move, down and up handlers do nothing
' while enablesClick is False, which covers the file dialog until Timer1 ticks.
Imports System.IO


Public Class Form1

    ''' <summary>
    ''' Holds the file name, the trailing byte kept from the last load, and the maps; each map's
    ''' bData is indexed (field 0-4, slot 0-99).
    ''' </summary>
    Private RobomazeData As _RobomazeFile
    Private RobomazeObjects() As _RobomazeObject
    Private RobomazeEnemies() As _RobomazePic
    ''' <summary>
    ''' Current tool code and end-X value from the grids, the drag start cell, the last hovered cell
    ''' and the first free slot found by DrawMap.
    ''' </summary>
    Private RobomazeSelection As _RobomazeSelection
    ''' <summary>
    ''' An 80 x 47 grid of (0,0) values, cloned into a map's lookup before DrawMap marks the cells
    ''' that entries cover.
    ''' </summary>
    Private topLeftDefault(79, 46) As _XY
    ''' <summary>
    ''' The rendered map; hover previews are drawn on copies of it, so it only changes in DrawMap.
    ''' </summary>
    Private bmpPlayArea As Bitmap
    Private fShown As Boolean = False
    ''' <summary>
    ''' False while a file is being chosen; Timer1 sets it back.
    ''' </summary>
    Private enablesClick As Boolean = True
    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Shown can fire more than once, and the guard keeps the file dialog to the first time.
        If fShown Then Exit Sub
        fShown = True

        LoadFilesLanding()
    End Sub

    Private Function LoadLevels(fileIn As String) As Boolean
        ' lastByte is reset so a trailing byte from a previously loaded file is not written into
        ' this one.
        RobomazeData.fileName = fileIn
        RobomazeData.lastByte = 0
        Dim b(), colOffset, rowIn, lastByte, mapOffset As Byte
        Dim mapData(4, 99) As Byte
        Dim inQuotes As Boolean = False
        Dim i As UInt32
        colOffset = 0
        rowIn = 0
        mapOffset = 0
        i = 0

        If Not IO.File.Exists(fileIn) Then
            ErrorBox("File not found-- " & fileIn)
            Return False
        End If
        Try
            b = System.IO.File.ReadAllBytes(fileIn)
        Catch ex As Exception
            ErrorBox(ex.Message)
            Return False
        End Try

        ' A quote toggles inQuotes, bytes outside quotes (such as CR and LF) are skipped, and
        ' bytes inside are stored at (colOffset, rowIn) of the map being built.
        While i < b.Length
            If b(i) = byteQuote Then
                inQuotes = Not inQuotes
                If Not inQuotes Then
                    colOffset = colOffset + 1
                    ' The fifth closing quote completes a map; a file of ten quoted lines yields
                    ' maps 0 and 1 and leaves mapOffset at 2.
                    If colOffset > 4 Then
                        colOffset = 0

                        ' Each resize sets the length to mapOffset + 1, so after the loop the
                        ' array length equals the number of complete maps.
                        ReDim Preserve RobomazeData.maps(mapOffset)
                        ReDim Preserve RobomazeData.maps(mapOffset).bData(4, 99)

                        ' mapData.Length is 5 x 100 = 500, so the whole table is copied, keeping
                        ' the same (field, slot) order.
                        Array.Copy(mapData, RobomazeData.maps(mapOffset).bData, mapData.Length())
                        ' A fresh table, so a short line in the next map leaves zeros, not this map's bytes.
                        ReDim mapData(4, 99)

                        mapOffset = mapOffset + 1
                    End If
                    rowIn = 0
                End If
            ElseIf inQuotes Then
                ' A line may hold at most 100 bytes, matching the slot count; a 101st byte rejects
                ' the file.
                If rowIn > 99 Then
                    ErrorBox("Invalid data file -- line > 100" & vbCrLf & "@ mapNum " & mapOffset & vbCrLf & "@ colOffset " & colOffset)
                    Return False
                End If

                mapData(colOffset, rowIn) = b(i)
                rowIn = rowIn + 1
            End If
            i = i + 1
        End While

        'check last byte in file
        If b.Length > 0 Then lastByte = b(b.Length - 1)
        ' A final byte that is not a quote or line break is kept so SaveMaps can append it after
        ' the maps.
        If lastByte <> byteQuote And lastByte <> byteCR And lastByte <> byteLF Then
            RobomazeData.lastByte = lastByte
        End If

        'verify file integrity
        If inQuotes Then
            ErrorBox("Invalid data file (rowIn) -- ended file in row, make sure all lines end with a quote...")
            Return False
        End If
        If mapOffset = 0 Then
            ErrorBox("Invalid data file (mapOffset) -- no maps found...")
            Return False
        End If
        If colOffset <> 0 Then
            ErrorBox("Invalid data file (colOffset) -- didn't end file with a full map...")
            Return False
        End If

        Return True
    End Function

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' All five grids share dgClick, which reads the selection from whichever grid was clicked.
        AddHandler dgEnemies.CellClick, AddressOf dgClick
        AddHandler dgObjects.CellClick, AddressOf dgClick
        AddHandler dgPickups.CellClick, AddressOf dgClick
        AddHandler dgWalls.CellClick, AddressOf dgClick
        AddHandler dgOther.CellClick, AddressOf dgClick


        'Populate play area -> top-left X/Y lookups
        Dim playMap As _XY
        playMap.X = 0
        playMap.Y = 0
        For x As Integer = 0 To 79
            For y As Integer = 0 To 46
                topLeftDefault(x, y) = playMap
            Next y
        Next x

        ' 640 x 376 pixels is 80 x 47 cells of 8 pixels, matching topLeftDefault.
        bmpPlayArea = New Bitmap(totalWidth, totalHeight)
        Dim g As Graphics = Graphics.FromImage(bmpPlayArea)
        g.Clear(Color.Black)
        picPlayArea.Image = bmpPlayArea

        'Load PlayArea items
        BuildObjects.BuildRobomazeObjects(RobomazeObjects)
        BuildEnemies.BuildRobomazeEnemies(RobomazeEnemies)

        ' The grids must be filled before the next line, because dgClick reads dgWalls.CurrentRow
        ' and fails if that grid has no rows.
        PopulateDatagrids()
        ' Selects the first wall row so RobomazeSelection holds a valid code before the user
        ' clicks any grid.
        dgClick(dgWalls, New DataGridViewCellEventArgs(0, 0))

        'Get last file
        ReadDefaultFile()
        ' The map panel stays disabled until LoadFilesLanding loads a file.
        pnlMapArea.Enabled = False
    End Sub

    Private Sub ErrorBox(ByVal msg As String)
        MessageBox.Show("Error: " & msg, "ERROR!", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Repaints map mapNum from its 100 slots, rebuilds its cell lookup, and records the first free
    ''' slot in RobomazeSelection.emptyEntry.
    ''' </summary>
    Private Sub DrawMap(mapNum As Integer)
        globals.mapNum = mapNum
        ' The label is one-based; btnWriteOne_Click subtracts 1 again.
        lblMapNum.Text = mapNum + 1

        Dim g As Graphics = Graphics.FromImage(bmpPlayArea)
        g.Clear(Color.Black)

        Dim myItem As _RobomazeObject
        Dim myEnemy As _RobomazePic
        Dim mapped As _XY
        Dim pic As _RobomazePic
        Dim entryEndX, code, startX, startY, entryEndY, endX, endY As Byte
        Dim skipMe As Boolean = False

        ' Cells no entry covers keep (0,0) in the lookup.
        RobomazeData.maps(mapNum).topLeftLookup = topLeftDefault.Clone()

        For i = 0 To 99
            Dim xyStart As _XY
            code = RobomazeData.maps(mapNum).bData(arrayCode, i)
            xyStart.X = RobomazeData.maps(mapNum).bData(arraySX, i)
            xyStart.Y = RobomazeData.maps(mapNum).bData(arraySY, i)
            entryEndX = RobomazeData.maps(mapNum).bData(arrayEX, i)
            entryEndY = RobomazeData.maps(mapNum).bData(arrayEY, i)

            mapped.X = xyStart.X
            mapped.Y = xyStart.Y

            ' Codes at or below bytePound mark free slots and go to the else branch below.
            If code > bytePound Then
                myItem = RobomazeObjects(code - offsetObjects)

                ' Stored coordinates include offsetAdjustment, which is subtracted to get the grid
                ' cell. A tiled entry fills the inclusive rectangle from start to end, and every
                ' cell it covers maps back to the start, so a click anywhere inside finds the
                ' slot.
                If myItem.tile Then
                    startX = xyStart.X
                    endX = entryEndX
                    For x = startX To endX
                        startY = xyStart.Y
                        endY = entryEndY
                        For y = startY To endY
                            g.DrawImage(myItem.pics(0).pic, (x - offsetAdjustment) * pxSize, (y - offsetAdjustment) * pxSize)
                            RobomazeData.maps(mapNum).topLeftLookup(x - offsetAdjustment, y - offsetAdjustment) = mapped
                        Next y
                    Next x
                Else
                    ' For codes 68, 69 and 72 the end-X byte picks the picture variant, and for 77
                    ' it picks the enemy; this is the code2 value that PopulateDatagrids puts in
                    ' the grids and MouseDown stores in the end-X field.
                    If code = 68 Or code = 69 Or code = 72 Then
                        pic = BuildObjects.GetObject(code, entryEndX, RobomazeObjects)
                        g.DrawImage(pic.pic, (xyStart.X - offsetAdjustment) * pxSize, (xyStart.Y - offsetAdjustment) * pxSize)
                    ElseIf code = 77 Then
                        myEnemy = GetEnemy(entryEndX, RobomazeEnemies)
                        g.DrawImage(myEnemy.pic, (xyStart.X - offsetAdjustment) * pxSize, (xyStart.Y - offsetAdjustment) * pxSize)
                        pic = myEnemy
                    Else
                        pic = myItem.pics(0)
                        g.DrawImage(pic.pic, (xyStart.X - offsetAdjustment) * pxSize, (xyStart.Y - offsetAdjustment) * pxSize)
                    End If
                    ' Non-tiled entries claim a boxWidth x boxHeight block of cells in the lookup,
                    ' cut off at the grid's right and bottom edges.
                    For x = xyStart.X To Math.Min(xyStart.X + pic.boxWidth, offsetAdjustment + cellCountX) - 1
                        For y = xyStart.Y To Math.Min(xyStart.Y + pic.boxHeight, offsetAdjustment + cellCountY) - 1
                            RobomazeData.maps(mapNum).topLeftLookup(x - offsetAdjustment, y - offsetAdjustment) = mapped
                        Next y
                    Next x
                End If

            Else
                ' Only the lowest free slot is recorded, and new placements go there.
                If Not skipMe Then
                    RobomazeSelection.emptyEntry = i
                    skipMe = True
                End If
            End If
        Next i
        g.Dispose()

        ' 100 means every slot is used, and the mouse handlers refuse to place anything while it
        ' holds.
        If Not skipMe Then
            RobomazeSelection.emptyEntry = 100
        End If

        ' A hover copy shown in its place is released.
        If picPlayArea.Image IsNot bmpPlayArea Then picPlayArea.Image.Dispose()
        picPlayArea.Image = bmpPlayArea
        picPlayArea.Invalidate()

        ' Out-of-range values force the next MouseMove to repaint, even over the same cell.
        RobomazeSelection.prevMouseOver.X = Byte.MaxValue
        RobomazeSelection.prevMouseOver.Y = Byte.MaxValue
    End Sub

    ''' <summary>
    ''' Writes all maps, or only map oneMap when it is given, in the quoted five-lines-per-map
    ''' layout that LoadLevels reads. FileMode.Create truncates the file, so a one-map save leaves
    ''' just that map in the file.
    ''' </summary>
    Private Function SaveMaps(Optional oneMap As Integer = -1) As Boolean
        Dim bw As BinaryWriter
        Dim fs As FileStream

        Try
            fs = New FileStream(RobomazeData.fileName, FileMode.Create, FileAccess.Write)
            bw = New BinaryWriter(fs)
        Catch ex As Exception
            ErrorBox(ex.Message)
            Return False
        End Try

        Dim mapNum As UInt32 = 0
        Dim i As UInt32 = 0


        If oneMap < 0 Then
            ' Each map produces five lines, each made of a quote, 100 slot bytes, a quote, then CR
            ' and LF.
            Do While mapNum < RobomazeData.maps.Length
                For i = 0 To 4
                    bw.Write(byteQuote)

                    For j = 0 To 99
                        bw.Write(RobomazeData.maps(mapNum).bData(i, j))
                    Next j

                    bw.Write(byteQuote)
                    bw.Write(byteCR)
                    bw.Write(byteLF)
                Next
                mapNum = mapNum + 1
            Loop
        Else
            For i = 0 To 4
                bw.Write(byteQuote)

                For j = 0 To 99
                    bw.Write(RobomazeData.maps(oneMap).bData(i, j))
                Next j

                bw.Write(byteQuote)
                bw.Write(byteCR)
                bw.Write(byteLF)
            Next
        End If


        ' A zero lastByte means no trailing byte was kept at load time.
        If RobomazeData.lastByte > 0 Then
            bw.Write(RobomazeData.lastByte)
        End If

        bw.Close()
        fs.Close()

        MessageBox.Show("Save complete!", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SaveMaps()
    End Sub

    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        PrevMap()
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        NextMap()
    End Sub

    ''' <summary>
    ''' Steps forward and wraps from the last map to map 0.
    ''' </summary>
    Public Sub NextMap()
        mapNum = mapNum + 1
        If mapNum >= RobomazeData.maps.Length() Then mapNum = 0
        DrawMap(mapNum)
    End Sub

    ''' <summary>
    ''' Steps back and wraps from map 0 to the last map.
    ''' </summary>
    Public Sub PrevMap()
        mapNum = mapNum - 1
        If mapNum < 0 Then mapNum = RobomazeData.maps.Length() - 1
        DrawMap(mapNum)
    End Sub

    Private Sub btnWriteOne_Click(sender As System.Object, e As System.EventArgs)
        Dim itest As Integer
        ' Does nothing if the label is not a number.
        If Not Integer.TryParse(lblMapNum.Text, itest) Then Exit Sub
        itest = itest - 1 'account for base-0 arrays, don't show user base-0
        SaveMaps(itest)
    End Sub

    ''' <summary>
    ''' Repaints the hover preview each time the pointer enters a new cell; with the left button
    ''' held it also erases entries or previews a tile drag.
    ''' </summary>
    Private Sub picPlayArea_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlayArea.MouseMove
        Dim myStart, myLookup As _XY, newBMP As Bitmap
        Dim g As Graphics
        Dim fullPos As _RobomazeStartEndXY
        Dim x, y As Byte

        If Not enablesClick Then Exit Sub

        ' Codes above 200 are the erase tool (255, from dgOther), so erasing still works on a full
        ' map while placing is blocked.
        If RobomazeSelection.emptyEntry > 99 And RobomazeSelection.code < 200 Then Exit Sub 'full map

        myStart.X = GetBoxX(e.X)
        myStart.Y = GetBoxY(e.Y)

        If myStart.X <> RobomazeSelection.prevMouseOver.X Or myStart.Y <> RobomazeSelection.prevMouseOver.Y Then
            tbLocation.Text = myStart.X & " " & myStart.Y

            ' The preview is drawn on a copy so bmpPlayArea keeps only committed entries.
            newBMP = New Bitmap(bmpPlayArea)
            g = Graphics.FromImage(newBMP)

            If RobomazeSelection.code > 200 Then 'erase tool
                ' Dragging with the left button erases the entry owning each cell entered, then
                ' redraws.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    myLookup = RobomazeData.maps(mapNum).topLeftLookup(myStart.X, myStart.Y)
                    RemoveEntryAt(RobomazeData.maps(mapNum).bData, myLookup)
                    DrawMap(mapNum)
                    g.Dispose()
                    newBMP.Dispose()
                    ' The copy is rebuilt from the freshly drawn map so the preview reflects the
                    ' removal.
                    newBMP = New Bitmap(bmpPlayArea)
                    g = Graphics.FromImage(newBMP)
                End If

                g.DrawImage(My.Resources._999_erase_8, myStart.X * pxSize, myStart.Y * pxSize)
            ElseIf e.Button = Windows.Forms.MouseButtons.Left And RobomazeObjects(RobomazeSelection.code - offsetObjects).tile Then 'object
                ' Uses the same GetFullXY call as MouseUp, so the rectangle shown is the one that
                ' will be stored.
                fullPos = GetFullXY(myStart, RobomazeSelection.clickStart)
                For x = fullPos.startXY.X To fullPos.endXY.X
                    For y = fullPos.startXY.Y To fullPos.endXY.Y
                        g.DrawImage(RobomazeObjects(RobomazeSelection.code - offsetObjects).pics(0).pic, x * pxSize, y * pxSize)
                    Next y
                Next x
            Else
                If Not RobomazeObjects(RobomazeSelection.code - offsetObjects).tile Then
                    g.DrawImage(picCurrentSelection.Image, myStart.X * pxSize, myStart.Y * pxSize)
                Else        'draws a single tile of the object
                    g.DrawImage(RobomazeObjects(RobomazeSelection.code - offsetObjects).pics(0).pic, myStart.X * pxSize, myStart.Y * pxSize)
                End If
            End If

            g.Dispose()
            ' The hover copy this one replaces is released; bmpPlayArea itself stays.
            If picPlayArea.Image IsNot bmpPlayArea Then picPlayArea.Image.Dispose()
            picPlayArea.Image = newBMP
            picPlayArea.Invalidate()

            ' Stored so the preview is redrawn only when the cell changes.
            RobomazeSelection.prevMouseOver = myStart
        End If
    End Sub

    ''' <summary>
    ''' Fills the selection grids. The code column holds the object code (o + offsetObjects), and
    ''' the code2 column holds the value dgClick copies into endX, which MouseDown writes to the
    ''' end-X field.
    ''' </summary>
    Private Sub PopulateDatagrids()
        'Populate objects grids
        Dim bmp As Bitmap
        Dim g As Graphics
        Dim myRow As DataGridViewRow
        For o = 0 To RobomazeObjects.Length() - 1
            If RobomazeObjects(o).tile Then
                dgWalls.Rows.Add()
                ' A 16 x 16 thumbnail tiled with 2 x 2 copies of the wall picture.
                bmp = New Bitmap(16, 16)
                g = Graphics.FromImage(bmp)
                For t1 = 0 To 2 - 1
                    For t2 = 0 To 2 - 1
                        g.DrawImage(RobomazeObjects(o).pics(0).pic, t1 * pxSize, t2 * pxSize)
                    Next t2
                Next t1

                myRow = dgWalls.Rows(dgWalls.Rows.Count - 1)
                myRow.Cells(dgcol_pic).Value = bmp.Clone()
                myRow.Cells(dgcol_code).Value = o + offsetObjects
                myRow.Cells(dgcol_code2).Value = 0 'objects width
                myRow.Height = bmp.Height + 4
                myRow = Nothing
            Else
                ' Codes 72 and 77 are left out here; they are listed in the pickup and enemy grids
                ' below.
                If Not o + offsetObjects = 72 And Not o + offsetObjects = 77 Then
                    For i = 0 To (RobomazeObjects(o).pics.Length() - 1)
                        dgObjects.Rows.Add()
                        myRow = dgObjects.Rows(dgObjects.Rows.Count - 1)
                        myRow.Cells(dgcol_pic).Value = RobomazeObjects(o).pics(i).pic
                        myRow.Cells(dgcol_code).Value = o + offsetObjects   'code
                        myRow.Cells(dgcol_code2).Value = offsetobjects72 + i   'object height (type 6)
                        myRow.Height = RobomazeObjects(o).pics(i).pic.Height + 4 'set height to image height
                        myRow = Nothing
                    Next i
                End If
            End If
        Next o

        For i = 0 To RobomazeObjects(36).pics.Length() - 1
            dgPickups.Rows.Add()
            myRow = dgPickups.Rows(dgPickups.Rows.Count - 1)
            myRow.Cells(dgcol_pic).Value = RobomazeObjects(36).pics(i).pic
            myRow.Cells(dgcol_code).Value = 72
            myRow.Cells(dgcol_code2).Value = offsetobjects72 + i   'object height (type 6)
            myRow.Height = RobomazeObjects(36).pics(i).pic.Height + 4 'set height to image height
            myRow = Nothing
        Next i

        'populate enemies here
        For i = 0 To RobomazeEnemies.Length - 1
            dgEnemies.Rows.Add()
            myRow = dgEnemies.Rows(dgEnemies.Rows.Count - 1)
            myRow.Cells(dgcol_pic).Value = RobomazeEnemies(i).pic
            myRow.Cells(dgcol_code).Value = 77
            ' The enemy's selector as two digits; codeH 2 and codeL 3 give 23.
            myRow.Cells(dgcol_code2).Value = RobomazeEnemies(i).codeH * 10 + RobomazeEnemies(i).codeL
            myRow.Height = RobomazeEnemies(i).pic.Height() + 4
            myRow = Nothing
        Next i

        dgOther.Rows.Add()
        myRow = dgOther.Rows(0)
        myRow.Cells(dgcol_pic).Value = My.Resources._999_erase
        ' 255 is the erase code; the mouse handlers treat any code above 200 as erase.
        myRow.Cells(dgcol_code).Value = 255
        myRow.Cells(dgcol_code2).Value = 0
        myRow.Height = My.Resources._999_erase.Height + 4
        myRow = Nothing
    End Sub

    ''' <summary>
    ''' Reads the current row rather than e.RowIndex, which lets Form1_Load call this with made-up
    ''' cell arguments.
    ''' </summary>
    Private Sub dgClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim dg As DataGridView
        ' Header clicks give a negative row index and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        dg = sender
        RobomazeSelection.code = dg.CurrentRow.Cells(dgcol_code).Value
        RobomazeSelection.endX = dg.CurrentRow.Cells(dgcol_code2).Value
        RobomazeSelection.pic = CType(dg.CurrentRow.Cells(dgcol_pic).Value, Bitmap)
        ' A clone, so the preview box does not share the grid's bitmap.
        picCurrentSelection.Image = CType(RobomazeSelection.pic.Clone(), Image)


        tbCurrentCode.Text = RobomazeSelection.code
        tbCurrentEndX.Text = RobomazeSelection.endX
    End Sub

    ''' <summary>
    ''' Right-click shows the slot under the cursor; the erase tool removes it; a tiled object
    ''' records the drag start for MouseUp; any other object is placed at once in the first free
    ''' slot.
    ''' </summary>
    Private Sub picPlayArea_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlayArea.MouseDown
        Dim myPosition, myLookup As _XY, entry As Integer

        If Not enablesClick Then Exit Sub

        myPosition.X = GetBoxX(e.X)
        myPosition.Y = GetBoxY(e.Y)

        ' The lookup gives the start coordinates of the entry covering this cell, and the loop
        ' below matches them against each slot's stored start.
        myLookup = RobomazeData.maps(mapNum).topLeftLookup(myPosition.X, myPosition.Y)

        ' Finds the slot whose start X/Y match the lookup. When none match, the For loop leaves
        ' entry at 100.
        For entry = 0 To 99
            If RobomazeData.maps(mapNum).bData(arraySX, entry) = myLookup.X And RobomazeData.maps(mapNum).bData(arraySY, entry) = myLookup.Y Then
                Exit For
            End If
        Next entry

        'show raw data
        If e.Button() = Windows.Forms.MouseButtons.Right Then
            If entry > 99 Then Exit Sub
            ' Bracketed values are grid cells; unbracketed values are the stored coordinates,
            ' offset by offsetAdjustment.
            Dim msg As String = vbTab & vbTab & "X" & vbTab & "Y" & vbCrLf
            msg = msg & "box: " & vbTab & vbTab & (myPosition.X + offsetAdjustment) & vbTab & (myPosition.Y + offsetAdjustment) & vbCrLf
            msg = msg & vbTab & vbTab & "[" & myPosition.X & vbTab & myPosition.Y & "]" & vbCrLf & vbCrLf
            msg = msg & "start:" & vbTab & vbTab & RobomazeData.maps(mapNum).bData(arraySX, entry) & vbTab & RobomazeData.maps(mapNum).bData(arraySY, entry) & vbCrLf
            msg = msg & vbTab & vbTab & "[" & (RobomazeData.maps(mapNum).bData(arraySX, entry) - offsetAdjustment) & vbTab & (RobomazeData.maps(mapNum).bData(arraySY, entry) - offsetAdjustment) & "]" & vbCrLf & vbCrLf
            msg = msg & "end:" & vbTab & vbTab & RobomazeData.maps(mapNum).bData(arrayEX, entry) & vbTab & RobomazeData.maps(mapNum).bData(arrayEY, entry) & vbCrLf
            msg = msg & vbTab & vbTab & "[" & (RobomazeData.maps(mapNum).bData(arrayEX, entry) - offsetAdjustment) & vbTab & (RobomazeData.maps(mapNum).bData(arrayEY, entry) - offsetAdjustment) & "]" & vbCrLf & vbCrLf
            msg = msg & "entry: " & entry & vbCrLf
            msg = msg & "code: " & RobomazeData.maps(mapNum).bData(arrayCode, entry)
            MessageBox.Show(msg, "Raw Data View", MessageBoxButtons.OK)
        ElseIf RobomazeSelection.code > 200 Then    'erase tool
            myLookup = RobomazeData.maps(mapNum).topLeftLookup(myPosition.X, myPosition.Y)
            RemoveEntryAt(RobomazeData.maps(mapNum).bData, myLookup)
            DrawMap(mapNum)
        ElseIf RobomazeObjects(RobomazeSelection.code - offsetObjects).tile Then
            RobomazeSelection.clickStart.X = myPosition.X
            RobomazeSelection.clickStart.Y = myPosition.Y
        Else
            If RobomazeSelection.emptyEntry > 99 Then
                ErrorBox("All 100 slots in this map are being used. Please remove some items from the map.")
                Exit Sub
            End If
            'write to the mapData
            RobomazeData.maps(mapNum).bData(arrayCode, RobomazeSelection.emptyEntry) = RobomazeSelection.code
            ' Positions are stored with offsetAdjustment added, as DrawMap expects when it
            ' subtracts it.
            RobomazeData.maps(mapNum).bData(arraySX, RobomazeSelection.emptyEntry) = myPosition.X + offsetAdjustment
            RobomazeData.maps(mapNum).bData(arraySY, RobomazeSelection.emptyEntry) = myPosition.Y + offsetAdjustment
            RobomazeData.maps(mapNum).bData(arrayEX, RobomazeSelection.emptyEntry) = RobomazeSelection.endX
            ' Non-tiled entries get 35 as end Y, except codes 75 and 76, which get their own fixed
            ' end pair below.
            RobomazeData.maps(mapNum).bData(arrayEY, RobomazeSelection.emptyEntry) = 35

            If RobomazeSelection.code = 75 Then
                RobomazeData.maps(mapNum).bData(arrayEX, RobomazeSelection.emptyEntry) = 136
                RobomazeData.maps(mapNum).bData(arrayEY, RobomazeSelection.emptyEntry) = 180
            ElseIf RobomazeSelection.code = 76 Then
                RobomazeData.maps(mapNum).bData(arrayEX, RobomazeSelection.emptyEntry) = 135
                RobomazeData.maps(mapNum).bData(arrayEY, RobomazeSelection.emptyEntry) = 207
            End If

            ' Redrawing also moves emptyEntry to the next free slot.
            DrawMap(mapNum)
        End If
    End Sub

    Private Sub picPlayArea_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlayArea.MouseUp
        Dim myEnd As _XY

        If Not enablesClick Then Exit Sub

        'add item to big mabelle
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        ' Only left-button releases with a tiled object selected complete a placement, using the
        ' start saved in MouseDown.
        If RobomazeSelection.code > 200 Then Exit Sub 'can't erase when mouse up
        If Not RobomazeObjects(RobomazeSelection.code - offsetObjects).tile Then Exit Sub
        If RobomazeSelection.emptyEntry > 99 Then
            ErrorBox("All 100 slots in this map are being used. Please remove some items from the map.")
            Exit Sub
        End If

        myEnd.X = GetBoxX(e.X)
        myEnd.Y = GetBoxY(e.Y)


        Dim fullPos As _RobomazeStartEndXY = GetFullXY(myEnd, RobomazeSelection.clickStart)

        'write to the mapData
        RobomazeData.maps(mapNum).bData(arrayCode, RobomazeSelection.emptyEntry) = RobomazeSelection.code
        RobomazeData.maps(mapNum).bData(arraySX, RobomazeSelection.emptyEntry) = fullPos.startXY.X + offsetAdjustment
        RobomazeData.maps(mapNum).bData(arraySY, RobomazeSelection.emptyEntry) = fullPos.startXY.Y + offsetAdjustment
        RobomazeData.maps(mapNum).bData(arrayEX, RobomazeSelection.emptyEntry) = fullPos.endXY.X + offsetAdjustment
        RobomazeData.maps(mapNum).bData(arrayEY, RobomazeSelection.emptyEntry) = fullPos.endXY.Y + offsetAdjustment

        DrawMap(mapNum)
    End Sub

    Private Sub picPlayArea_MouseLeave(sender As Object, e As System.EventArgs) Handles picPlayArea.MouseLeave
        RobomazeSelection.prevMouseOver.X = Byte.MaxValue
        RobomazeSelection.prevMouseOver.Y = Byte.MaxValue
        ' Removes any hover preview, and releases it.
        If picPlayArea.Image IsNot bmpPlayArea Then picPlayArea.Image.Dispose()
        picPlayArea.Image = bmpPlayArea.Clone
        picPlayArea.Invalidate()
    End Sub

    Private Sub btnLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnLoad.Click
        LoadFilesLanding()
    End Sub

    Private Sub LoadFilesLanding()
        ' Play-area clicks stay blocked until Timer1 ticks, and every exit path below starts the
        ' timer.
        enablesClick = False
        If Not OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Timer1.Enabled = True
            Exit Sub
        End If
        If Not IO.File.Exists(OpenFileDialog1.FileName) Then
            Timer1.Enabled = True
            Exit Sub
        End If

        ' If loading fails, the panel stays disabled and the name box stays empty.
        pnlMapArea.Enabled = False
        tbFName.Clear()

        RobomazeSelection.prevMouseOver.X = Byte.MaxValue
        RobomazeSelection.prevMouseOver.Y = Byte.MaxValue

        If Not LoadLevels(OpenFileDialog1.FileName) Then
            Timer1.Enabled = True
            Exit Sub
        End If

        tbFName.Text = OpenFileDialog1.FileName
        ' The next dialog opens in the folder of this file.
        OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

        WriteDefaultFile()

        ' A new file always opens at its first map.
        DrawMap(0)

        Timer1.Enabled = True
        pnlMapArea.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' this sets the able to be clicked again after a file open.
        enablesClick = True
        ' One tick is enough; the timer stops until the next file dialog.
        Timer1.Enabled = False
    End Sub

End Class
