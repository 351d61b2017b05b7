''' <summary>
''' Maps pixel positions to cells on an 80 by 47 grid of 8-pixel cells and edits a byte table whose
''' columns are entry slots and whose rows hold a code plus start and end cells. A slot is free when
''' its code row equals bytePound. GetEmptyEntry finds the lowest free slot, RemoveEntryAt frees the
''' highest matching one, and GetFullXY orders two corners into a start and end pair.
''' </summary>
Public Class PlayArea

    Public Shared Function GetBoxX(ByVal pxX As Integer) As Byte
        ' Floors the pixel-to-cell ratio, e.g. pxX 100 gives 100/8 = 12.5, so cell 12, then clamps
        ' to 0..79 so off-board positions map to an edge cell.
        Dim X As Integer = Math.Floor(pxX / globals.pxSize)

        If X < 0 Then X = 0
        If X > globals.cellCountX - 1 Then X = globals.cellCountX - 1

        Return X
    End Function

    Public Shared Function GetBoxY(ByVal pxY As Integer) As Byte
        ' Same as GetBoxX but returns the clamped edge at once, e.g. pxY 400 gives 50, returned as
        ' 46.
        Dim Y As Integer = Math.Floor(pxY / globals.pxSize)

        If Y < 0 Then Return 0
        If Y > globals.cellCountY - 1 Then Return globals.cellCountY - 1

        Return Y
    End Function

    Public Shared Function GetEmptyEntry(ByRef bData(,) As Byte) As Byte
        Dim i As Byte = 0

        ' If slots 0 to 99 are all in use, the loop ends with i = 100, one past the last slot, so
        ' callers must treat 100 as a full table.
        Do While i < 100
            If bData(globals.arrayCode, i) = globals.bytePound Then
                Exit Do
            Else
                i += 1
            End If
        Loop

        Return i
    End Function

    ''' <summary>
    ''' Clears the highest-numbered used slot at this cell by filling its five rows with bytePound.
    ''' Returns that slot's index, or -1 when nothing matches. Returns -2 or -3 without searching
    ''' when X or Y is 0.
    ''' </summary>
    Public Shared Function RemoveEntryAt(ByRef bData(,) As Byte, ByVal xy As _XY) As Integer
        Dim x As Integer
        Dim i As Integer

        If xy.X = 0 Then Return -2
        If xy.Y = 0 Then Return -3

        For i = 99 To 0 Step -1
            ' Free slots (codes 0-35) are skipped; of the rest, only the start X and Y are compared.
            If bData(globals.arrayCode, i) > globals.bytePound And bData(globals.arraySX, i) = xy.X And bData(globals.arraySY, i) = xy.Y Then
                For x = 0 To 4
                    bData(x, i) = globals.bytePound
                Next
                ' Exit For keeps i at the cleared slot, which is the value returned.
                Exit For
            End If
        Next i

        Return i
    End Function

    Public Shared Function GetFullXY(XY1 As _XY, XY2 As _XY) As _RobomazeStartEndXY
        Dim RSEXY As _RobomazeStartEndXY

        ' Each axis is sorted on its own, so (5,9) and (2,3) give start (2,3) and end (5,9).
        If XY1.X < XY2.X Then
            RSEXY.startXY.X = XY1.X
            RSEXY.endXY.X = XY2.X
        Else
            RSEXY.startXY.X = XY2.X
            RSEXY.endXY.X = XY1.X
        End If

        If XY1.Y < XY2.Y Then
            RSEXY.startXY.Y = XY1.Y
            RSEXY.endXY.Y = XY2.Y
        Else
            RSEXY.startXY.Y = XY2.Y
            RSEXY.endXY.Y = XY1.Y
        End If

        Return RSEXY
    End Function

End Class

Public Structure _RobomazePic
    Public codeH As Byte
    Public codeL As Byte
    Public pxWidth As Integer
    Public pxHeight As Integer
    Public boxWidth As Integer
    Public boxHeight As Integer
    Public pic As Image
End Structure

Public Structure _RobomazeObject
    Public tile As Boolean
    Public pics() As _RobomazePic
End Structure

Structure _RobomazeMap
    ''' <summary>
    ''' Indexed as (row, slot): rows 0 to 4 are code, start X, start Y, end X, end Y, and PlayArea
    ''' reads slots 0 to 99.
    ''' </summary>
    Public bData(,) As Byte
    Public topLeftLookup(,) As _XY
End Structure

Structure _RobomazeFile
    Public maps() As _RobomazeMap
    Public fileName As String
    Public lastByte As Byte
End Structure

Public Structure _RobomazeSelection
    Public code As Byte
    Public endX As Byte
    Public pic As Bitmap
    Public emptyEntry As Byte
    Public prevMouseOver As _XY
    Public clickStart As _XY
End Structure

Public Structure _RobomazeStartEndXY
    Public startXY As _XY
    Public endXY As _XY
End Structure


Public Structure _XY
    Public X As Byte
    Public Y As Byte
End Structure
