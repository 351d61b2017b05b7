''' <summary>
''' Builds a table of object sprites, each slot reached as object code minus CodeOffset, and returns
''' pictures by object and sub-code. Most codes hold one picture, while codes 68, 69 and 72 hold
''' ten. The ten pictures for 68 and 69 are made by drawing each of 72's pictures over their own
''' base image, so 72 must be filled first. GetObject serves only those three codes and otherwise
''' returns the shared objError, which is set only once BuildRobomazeObjects has run. A final pass
''' stamps every picture with its sizes and codes.
''' </summary>
Public Class BuildObjects
    Private Shared objError As _RobomazePic
    Public Shared Function GetObject(ByVal code1 As Integer, ByVal objCode As Integer, ByRef objects() As _RobomazeObject) As _RobomazePic
        ' Only 68, 69 and 72 are accepted. objCode 35 to 44 spans ten values, matching their ten
        ' pics slots, and offsetobjects72 turns it into an index.
        If code1 <> 68 And code1 <> 69 And code1 <> 72 Then Return objError
        If objCode < 35 Or objCode > 44 Then Return objError
        Return objects(code1 - offsetObjects).pics(objCode - offsetobjects72)
    End Function
    Public Shared Sub BuildRobomazeObjects(ByRef objects() As _RobomazeObject)
        ' A pxSize square cleared to red becomes the picture for code 77, which gets no resource
        ' image below.
        Dim tempBMP As New Bitmap(pxSize, pxSize)
        Dim tempGraph As Graphics = Graphics.FromImage(tempBMP)
        tempGraph.Clear(Color.Red)
        ' Fallback for GetObject. Its codeH 72 and codeL 0 are kept, because the final stamping
        ' loop only walks the objects array.
        With objError
            .pic = My.Resources._072_ERROR
            .codeH = 72
            .codeL = 0
            .pxHeight = .pic.Height
            .pxWidth = .pic.Width
            .boxHeight = .pxHeight / pxSize
            .boxWidth = .pxWidth / pxSize
        End With

        Dim CodeOffset As Integer = offsetObjects
        ' 45 slots, one per code from &H24 (36) to &H50 (80), each reached as code minus
        ' CodeOffset.
        ReDim objects(44)
        With objects(&H24 - CodeOffset)
            .tile = False
            ReDim Preserve .pics(0)
        End With
        ' Codes 37 to 59 are flagged as tiles, while 36 and 60 to 80 are not.
        For i As Integer = &H25 To &H3B
            With objects(i - CodeOffset)
                .tile = True
                ReDim Preserve .pics(0)
            End With
        Next
        ' Every slot first gets a one-picture pics array. The blocks below then grow the
        ' multi-picture codes with Preserve, which keeps slot 0.
        For i As Integer = &H3C To &H50
            With objects(i - CodeOffset)
                .tile = False
                ReDim Preserve .pics(0)
            End With
        Next
        ' Code 72 (&H48) gets the ten pictures assigned to it further down.
        With objects(&H48 - CodeOffset)
            .tile = False
            ReDim Preserve .pics(9)
        End With
        With objects(&H4D - CodeOffset)
            .tile = False
            ReDim Preserve .pics(0)
        End With
        ' Codes 68 and 69 also get ten slots, which are filled later by composites built on code
        ' 72's pictures.
        With objects(&H44 - CodeOffset)
            .tile = False
            ReDim Preserve .pics(9)
        End With
        With objects(&H45 - CodeOffset)
            .tile = False
            ReDim Preserve .pics(9)
        End With

        ' Each code from 36 to 80 gets its own image in slot 0, so no slot is left without a
        ' picture.
        With objects(36 - CodeOffset)
            .pics(0).pic = My.Resources._036
        End With
        With objects(37 - CodeOffset)
            .pics(0).pic = My.Resources._037
        End With
        With objects(38 - CodeOffset)
            .pics(0).pic = My.Resources._038
        End With
        With objects(39 - CodeOffset)
            .pics(0).pic = My.Resources._039
        End With
        With objects(40 - CodeOffset)
            .pics(0).pic = My.Resources._040
        End With
        With objects(41 - CodeOffset)
            .pics(0).pic = My.Resources._041
        End With
        With objects(42 - CodeOffset)
            .pics(0).pic = My.Resources._042
        End With
        With objects(43 - CodeOffset)
            .pics(0).pic = My.Resources._043
        End With
        With objects(44 - CodeOffset)
            .pics(0).pic = My.Resources._044
        End With
        With objects(45 - CodeOffset)
            .pics(0).pic = My.Resources._045
        End With
        With objects(46 - CodeOffset)
            .pics(0).pic = My.Resources._046
        End With
        With objects(47 - CodeOffset)
            .pics(0).pic = My.Resources._047
        End With
        With objects(48 - CodeOffset)
            .pics(0).pic = My.Resources._048
        End With
        With objects(49 - CodeOffset)
            .pics(0).pic = My.Resources._049
        End With
        With objects(50 - CodeOffset)
            .pics(0).pic = My.Resources._050
        End With
        With objects(51 - CodeOffset)
            .pics(0).pic = My.Resources._051
        End With
        With objects(52 - CodeOffset)
            .pics(0).pic = My.Resources._052
        End With
        With objects(53 - CodeOffset)
            .pics(0).pic = My.Resources._053
        End With
        With objects(54 - CodeOffset)
            .pics(0).pic = My.Resources._054
        End With
        With objects(55 - CodeOffset)
            .pics(0).pic = My.Resources._055
        End With
        With objects(56 - CodeOffset)
            .pics(0).pic = My.Resources._056
        End With
        With objects(57 - CodeOffset)
            .pics(0).pic = My.Resources._057
        End With
        With objects(58 - CodeOffset)
            .pics(0).pic = My.Resources._058
        End With
        With objects(59 - CodeOffset)
            .pics(0).pic = My.Resources._059
        End With
        With objects(60 - CodeOffset)
            .pics(0).pic = My.Resources._060
        End With
        With objects(61 - CodeOffset)
            .pics(0).pic = My.Resources._061
        End With
        With objects(62 - CodeOffset)
            .pics(0).pic = My.Resources._062
        End With
        With objects(63 - CodeOffset)
            .pics(0).pic = My.Resources._063
        End With
        With objects(64 - CodeOffset)
            .pics(0).pic = My.Resources._064
        End With
        With objects(65 - CodeOffset)
            .pics(0).pic = My.Resources._065
        End With
        With objects(66 - CodeOffset)
            .pics(0).pic = My.Resources._066
        End With
        With objects(67 - CodeOffset)
            .pics(0).pic = My.Resources._067
        End With
        With objects(68 - CodeOffset)
            .pics(0).pic = My.Resources._068
        End With
        With objects(69 - CodeOffset)
            .pics(0).pic = My.Resources._069
        End With
        With objects(70 - CodeOffset)
            .pics(0).pic = My.Resources._070
        End With
        With objects(71 - CodeOffset)
            .pics(0).pic = My.Resources._071
        End With
        With objects(72 - CodeOffset)
            .pics(0).pic = My.Resources._072_035
            .pics(1).pic = My.Resources._072_036
            .pics(2).pic = My.Resources._072_037
            .pics(3).pic = My.Resources._072_038
            .pics(4).pic = My.Resources._072_039
            .pics(5).pic = My.Resources._072_040
            .pics(6).pic = My.Resources._072_041
            .pics(7).pic = My.Resources._072_042
            .pics(8).pic = My.Resources._072_043
            .pics(9).pic = My.Resources._072_044
        End With
        With objects(73 - CodeOffset)
            .pics(0).pic = My.Resources._073
        End With
        With objects(74 - CodeOffset)
            .pics(0).pic = My.Resources._074
        End With
        With objects(75 - CodeOffset)
            .pics(0).pic = My.Resources._075
        End With
        With objects(76 - CodeOffset)
            .pics(0).pic = My.Resources._076
        End With
        ' Stores a copy of the red square. The clone must happen here, before tempBMP is
        ' reassigned in the loop below.
        With objects(77 - CodeOffset)
            .pics(0).pic = tempBMP.Clone
        End With
        With objects(78 - CodeOffset)
            .pics(0).pic = My.Resources._078
        End With
        With objects(79 - CodeOffset)
            .pics(0).pic = My.Resources._079
        End With
        With objects(80 - CodeOffset)
            .pics(0).pic = My.Resources._080
        End With
        ' For each of code 72's ten pictures, draws it at the top-left over a fresh copy of the 68
        ' base image, then over one of the 69 base image. Each result is cloned before its
        ' temporaries are disposed.
        For i As Integer = 0 To 9
            tempBMP = New Bitmap(My.Resources._068)
            tempGraph = Graphics.FromImage(tempBMP)
            tempGraph.DrawImage(objects(72 - CodeOffset).pics(i).pic, 0, 0)
            objects(68 - CodeOffset).pics(i).pic = tempBMP.Clone
            tempGraph.Dispose()
            tempBMP.Dispose()
            tempBMP = New Bitmap(My.Resources._069)
            tempGraph = Graphics.FromImage(tempBMP)
            tempGraph.DrawImage(objects(72 - CodeOffset).pics(i).pic, 0, 0)
            objects(69 - CodeOffset).pics(i).pic = tempBMP.Clone
            tempGraph.Dispose()
            tempBMP.Dispose()
        Next
        'adding .pxWidth and .boxHeight to every existing .pics-pic
        For i As Integer = 0 To objects.Length - 1
            ' Every pics entry must already hold a picture, because .pic.Width is read for each
            ' one. A slot left without an image would throw here.
            For i2 As Integer = 0 To objects(i).pics.Length - 1
                With objects(i).pics(i2)
                    .pxWidth = .pic.Width
                    .pxHeight = .pic.Height
                    .boxHeight = .pxHeight / pxSize
                    .boxWidth = .pxWidth / pxSize
                    ' codeH is the object code, and codeL counts up from one below CodeOffset. For
                    ' slot i and picture i2, codeH is i + CodeOffset and codeL is i2 + CodeOffset
                    ' - 1, so picture 3 gets CodeOffset + 2.
                    .codeH = i + CodeOffset
                    .codeL = i2 + CodeOffset - 1
                End With
            Next
        Next

    End Sub
End Class
