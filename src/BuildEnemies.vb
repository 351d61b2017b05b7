''' <summary>
''' Builds a shared table of enemy sprites from turret and body resource images, and looks entries
''' up by a number whose tens give codeH and units give codeL. BuildRobomazeEnemies must run first.
''' It fills the caller's array and also sets the shared enemyError fallback. GetEnemy returns that
''' fallback for any code it cannot match. Each entry carries its pixel size and its size in boxes.
''' </summary>
Public Class BuildEnemies
    Private Shared enemyError As _RobomazePic
    Public Shared Function GetEnemy(ByVal input As Integer, ByRef enemies() As _RobomazePic) As _RobomazePic
        If input < 35 Then Return enemyError
        If input > 188 Then Return enemyError
        ' Example: input 47 gives codeL 7 and codeH 4. That matches the composite of turret T04
        ' (turrets index 1) with body B07 (bodies index 2).
        Dim codeL As Byte = input Mod 10
        Dim codeH As Byte = Math.Floor(input / 10)
        If codeL < 5 Or codeL > 8 Then Return enemyError

        ' Linear scan. An in-range code with no built entry falls through to enemyError: 106 gives
        ' codeH 10 and codeL 6, but every turret-only entry has codeL 5.
        For Each entry As _RobomazePic In enemies
            If entry.codeL = codeL And entry.codeH = codeH Then Return entry
        Next
        Return enemyError
    End Function
    Public Shared Sub BuildRobomazeEnemies(ByRef enemies() As _RobomazePic)
        Dim tempBMP As Bitmap
        Dim tempGraph As Graphics

        Dim bodies() As Bitmap = {My.Resources._077_B05, My.Resources._077_B06, My.Resources._077_B07, My.Resources._077_B08}
        Dim turrets() As Bitmap = {My.Resources._077_T03, My.Resources._077_T04, My.Resources._077_T05, My.Resources._077_T06, _
                                   My.Resources._077_T07, My.Resources._077_T08, My.Resources._077_T09, My.Resources._077_T10, _
                                   My.Resources._077_T11, My.Resources._077_T12, My.Resources._077_T13, My.Resources._077_T14, _
                                   My.Resources._077_T15, My.Resources._077_T16, My.Resources._077_T17, My.Resources._077_T18}

        ' 37 slots. Seven turrets times four bodies give 28 composites in slots 0 to 27, and nine
        ' turret-only entries fill slots 28 to 36.
        enemies = New _RobomazePic(36) {}
        Dim count As Integer = 0
        For turretH As Integer = 0 To 6
            For bodyL As Integer = 0 To 3
                tempBMP = New Bitmap(32, 48)
                tempGraph = Graphics.FromImage(tempBMP)
                tempGraph.DrawImage(turrets(turretH), 0, 0)
                ' The turret is drawn at the top of a 32 by 48 canvas and the body at y 28. The
                ' body is drawn last, so it covers any overlap.
                tempGraph.DrawImage(bodies(bodyL), 0, 28)
                tempGraph.Dispose()

                ' Box size is fixed here, while the turret-only entries and enemyError derive
                ' theirs from pxSize.
                enemies(count).boxHeight = 6
                enemies(count).boxWidth = 4
                enemies(count).pxHeight = 48
                enemies(count).pxWidth = 32
                enemies(count).codeH = turretH + 3
                enemies(count).codeL = bodyL + 5
                ' The clone keeps its own copy before the temporary bitmap is disposed.
                enemies(count).pic = tempBMP.Clone
                tempBMP.Dispose()
                count += 1
            Next
        Next
        ' Turrets indexes 7 to 15 (T10 to T18) stand alone with codeL 5, so inputs 105, 115 and so
        ' on up to 185 resolve to them.
        For i As Integer = 7 To 15
            With enemies(count)
                .pic = turrets(i).Clone
                .codeH = i + 3
                .codeL = &H5
                .pxWidth = .pic.Width
                .pxHeight = .pic.Height
                .boxWidth = .pxWidth / pxSize
                .boxHeight = .pxHeight / pxSize
            End With
            count += 1
        Next

        ' The &HFF codes can never come from the digit split in GetEnemy, where codeH is at most
        ' 18 and codeL at most 8.
        With enemyError
            .pic = My.Resources._077_ERROR
            .pxHeight = .pic.Height
            .pxWidth = .pic.Width
            .boxHeight = .pxHeight / pxSize
            .boxWidth = .pxWidth / pxSize
            .codeH = &HFF
            .codeL = &HFF
        End With
    End Sub
End Class
