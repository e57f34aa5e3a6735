' Stand-in for the FontAwesome.Sharp control library: the controls, properties and enum values
' that the program's designers and code use. No font glyphs: a control shows no icon.
Imports System.Drawing
Imports System.Windows.Forms

Namespace FontAwesome.Sharp

    ' Names used by the program; any other raw value (e.g. CType(57431, IconChar)) is accepted too.
    Public Enum IconChar
        None = 0
        Plus
        Pen
        X
        RightFromBracket
        FilePdf
        Print
        CircleDollarToSlot
        RotateLeft
        TrashCan
        Check
        CheckCircle
        MagnifyingGlass
        FloppyDisk
        Pencil
        CirclePlus
        FileInvoiceDollar
        CloudArrowDown
        CircleXmark
        Gauge
        Handshake
        FileLines
        CashRegister
    End Enum

    Public Enum IconFont
        Auto
        Regular
        Solid
        Brands
    End Enum

    Public Enum FlipOrientation
        Normal = 0
        Horizontal
        Vertical
    End Enum

    Public Class IconButton
        Inherits Button
        Public Property IconChar As IconChar = IconChar.None
        Public Property IconColor As Color = Color.Black
        Public Property IconFont As IconFont = IconFont.Auto
        Public Property IconSize As Integer = 48
    End Class

    Public Class IconPictureBox
        Inherits PictureBox
        Public Property IconChar As IconChar = IconChar.None
        Public Property IconColor As Color = Color.Black
        Public Property IconFont As IconFont = IconFont.Auto
        Public Property IconSize As Integer = 48
    End Class

    Public Class IconSplitButton
        Inherits ToolStripSplitButton
        Public Property IconChar As IconChar = IconChar.None
        Public Property IconColor As Color = Color.Black
        Public Property IconFont As IconFont = IconFont.Auto
        Public Property IconSize As Integer = 48
        Public Property Flip As FlipOrientation = FlipOrientation.Normal
        Public Property Rotation As Double
    End Class

End Namespace
