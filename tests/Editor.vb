<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own Form1 the way a person would, and writes the level files it reads.
''' </summary>
Friend Module EditorDriver
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "rm2le-tests-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' GDI+ opens and closes an X connection as it starts, and Xvfb can drop a connection opened in
    ''' the instant another closes, which would leave Windows Forms without a display for the whole
    ''' run. So GDI+ starts first, and the first form connects a moment later.
    ''' </summary>
    Sub New()
        Using New Bitmap(1, 1)
        End Using
        Threading.Thread.Sleep(200)
    End Sub

    ''' <summary>
    ''' A new default instance of Form1, the one files.vb reads, shown so that its Load runs; the
    ''' open dialog of its first Shown is skipped. rm2le.dat goes to the tests' own folder.
    ''' </summary>
    Public Function OpenEditor() As Form1
        Environment.CurrentDirectory = Folder
        Global.Robomaze_2_Level_Editor.My.MyProject.Forms.Form1 = Nothing
        Dim editor As Form1 = Global.Robomaze_2_Level_Editor.My.MyProject.Forms.Form1
        SetHiddenField(editor, "fShown", True)
        editor.Show()
        Return editor
    End Function

    ''' <summary>
    ''' Clicks Load Maps and picks fileName in the open dialog, then waits for Timer1 to let clicks
    ''' through again. Returns what the message boxes said.
    ''' </summary>
    Public Function LoadFile(editor As Form1, fileName As String) As List(Of String)
        Dim said = Answering(AddressOf editor.btnLoad.PerformClick, editor.OpenFileDialog1, fileName)
        Do While editor.Timer1.Enabled
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return said
    End Function

    ''' <summary>
    ''' Runs action while a timer answers the modal boxes it opens: each message box is closed and
    ''' its caption and text kept; the open dialog, if given, gets fileName and Open.
    ''' </summary>
    Public Function Answering(action As Action, Optional dialog As FileDialog = Nothing, Optional fileName As String = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If box.GetType().Name = "MessageBoxForm" Then
                            said.Add(box.Text & ": " & HiddenField(box, "msgbox_text"))
                            box.Close()
                        End If
                    Next
                    If dialog IsNot Nothing AndAlso CType(HiddenField(dialog, "form"), Form).Visible Then
                        CType(HiddenField(dialog, "fileNameComboBox"), ComboBox).Text = fileName
                        CType(HiddenField(dialog, "openSaveButton"), Button).PerformClick()
                    End If
                End Sub
            timer.Start()
            action()
        End Using
        Return said
    End Function

    Public Function HiddenField(owner As Object, name As String) As Object
        Dim type = owner.GetType()
        Do While type.GetField(name, Hidden) Is Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, Hidden).GetValue(owner)
    End Function

    Public Sub SetHiddenField(owner As Object, name As String, value As Object)
        owner.GetType().GetField(name, Hidden).SetValue(owner, value)
    End Sub

    Public Function CallHidden(editor As Form1, name As String, ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, Hidden).Invoke(editor, args)
    End Function

    Public Function LoadedMaps(editor As Form1) As _RobomazeMap()
        Return CType(HiddenField(editor, "RobomazeData"), _RobomazeFile).maps
    End Function

    ''' <summary>Raises a mouse event on the play area over the middle of cell (x, y).</summary>
    Public Sub Mouse(editor As Form1, happening As String, button As MouseButtons, x As Integer, y As Integer)
        Dim args As New MouseEventArgs(button, 1, x * 8 + 4, y * 8 + 4, 0)
        GetType(Control).GetMethod(happening, Hidden).Invoke(editor.picPlayArea, {args})
    End Sub

    ''' <summary>Clicks a row of a palette grid as a person does: the row becomes current, then CellClick.</summary>
    Public Sub Pick(grid As DataGridView, row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(0)
        GetType(DataGridView).GetMethod("OnCellClick", Hidden).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>A map of free slots ('#' in every row) holding the entries, each code, start X, start Y, end X, end Y.</summary>
    Public Function Map(ParamArray entries()() As Byte) As Byte(,)
        Dim data(4, 99) As Byte
        For slot = 0 To 99
            For row = 0 To 4
                data(row, slot) = If(slot < entries.Length, entries(slot)(row), CByte(35))
            Next
        Next
        Return data
    End Function

    ''' <summary>The level file's form: five quoted lines of 100 bytes a map, each closed by CR LF, then tail.</summary>
    Public Function LevelBytes(maps As IEnumerable(Of Byte(,)), Optional tail As String = "") As Byte()
        Dim bytes As New List(Of Byte)
        For Each table In maps
            For row = 0 To 4
                bytes.Add(34)
                For slot = 0 To 99
                    bytes.Add(table(row, slot))
                Next
                bytes.AddRange({34, 13, 10})
            Next
        Next
        bytes.AddRange(Latin1.GetBytes(tail))
        Return bytes.ToArray()
    End Function

    Public Function WriteLevel(name As String, bytes As Byte()) As String
        Dim fileName = Path.Combine(Folder, name)
        File.WriteAllBytes(fileName, bytes)
        Return fileName
    End Function

    ''' <summary>Text as the file's bytes, for files that break the format.</summary>
    Public Function WriteLevel(name As String, text As String) As String
        Return WriteLevel(name, Latin1.GetBytes(text))
    End Function

    ''' <summary>The colour, as ARGB, of a play-area picture at the middle of cell (x, y).</summary>
    Public Function ColourAt(picture As Image, x As Integer, y As Integer) As Integer
        Return CType(picture, Bitmap).GetPixel(x * 8 + 4, y * 8 + 4).ToArgb()
    End Function
End Module
