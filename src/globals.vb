Public Class globals
    Public Const pxSize As Integer = 8

    Public Const cellCountX As Integer = 80

    Public Const cellCountY As Integer = 47

    ''' <summary>
    ''' Grid size in pixels: 8 × 80 = 640 wide and 8 × 47 = 376 high.
    ''' </summary>
    Public Const totalWidth As Integer = pxSize * cellCountX
    Public Const totalHeight As Integer = pxSize * cellCountY

    ''' <summary>
    ''' PlayArea fills every row of an object slot with this byte to mark the slot free.
    ''' </summary>
    Public Const bytePound As Byte = 35
    Public Const byteQuote As Byte = 34
    Public Const byteLF As Byte = 10
    Public Const byteCR As Byte = 13

    Public Shared mapNum As Integer

    Public Const offsetobjects72 As Integer = 35
    Public Const offsetObjects As Integer = 36 'used later in level (the rest are one less, error in original basic code)
    Public Const offsetAdjustment As Integer = 135

    ''' <summary>
    ''' Row indices into the first dimension of a map's bData table: code, start X/Y, end X/Y.
    ''' </summary>
    Public Const arrayCode As Byte = 0
    Public Const arraySX As Byte = 1
    Public Const arraySY As Byte = 2
    Public Const arrayEX As Byte = 3
    Public Const arrayEY As Byte = 4

    'Datagrid and arrays for objects etc
    Public Const dgcol_pic As Byte = 0
    Public Const dgcol_code As Byte = 1
    Public Const dgcol_code2 As Byte = 2

End Class
