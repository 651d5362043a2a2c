' Plain data holders describe an item made of an image and a list of text elements. SpecialItem
' carries the image with its tooltip text, size and background colour, and owns a list of
' SpecialItemElement. Each element holds one piece of text with its column, font, colours, border,
' alignments, width and line flags and margins. The only logic is SpecialItemElement.Customized,
' which reports whether any formatting setting differs from its field default.
Imports System.Drawing
Imports System.Windows.Forms

Public Class SpecialItem

    ''' <summary>
    ''' Starts as Nothing, so an item has no image until Image is assigned.
    ''' </summary>
    Private imImage As Image = Nothing
    Private strTTImage As String
    Private sieElements As List(Of SpecialItemElement)
    Private colorBack As Color = Color.Transparent
    ''' <summary>
    ''' Starts as an empty Size, 0 by 0, until ImageSize is assigned.
    ''' </summary>
    Private szSize As New Size

    Public Sub New()
        ' Creating the list here means Elements is not Nothing on a new item, but the Elements
        ' setter can later replace it with any list, Nothing included.
        sieElements = New List(Of SpecialItemElement)
    End Sub

    Public Property BackColor() As Color
        Get
            Return colorBack
        End Get
        Set(ByVal value As Color)
            colorBack = value
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return imImage
        End Get
        Set(ByVal value As Image)
            imImage = value
        End Set
    End Property

    Public Property ImageToolTip() As String
        Get
            Return strTTImage
        End Get
        Set(ByVal value As String)
            strTTImage = value
        End Set
    End Property

    Public Property ImageSize() As Size
        Get
            Return szSize
        End Get
        Set(ByVal value As Size)
            szSize = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back the stored list itself, so elements added to the returned list become
    ''' part of this item.
    ''' </summary>
    Public Property Elements() As List(Of SpecialItemElement)
        Get
            Return sieElements
        End Get
        Set(ByVal value As List(Of SpecialItemElement))
            sieElements = value
        End Set
    End Property

End Class

''' <summary>
''' Describes one text cell of a SpecialItem: which column it goes in, its text and how that text is
''' formatted, aligned and offset.
''' </summary>
Public Class SpecialItemElement
    'propriedades
    Private strText As String = Nothing
    Private fFont As Font = Nothing
    Private cBackColor As Color = Color.Transparent
    Private bsBorder As BorderStyle = BorderStyle.None
    Private cForeColor As Color = Color.Black
    Private haAlignText As HorizontalAlignment = HorizontalAlignment.Left
    Private haAlignColumn As HorizontalAlignment = HorizontalAlignment.Left
    ''' <summary>
    ''' Stays -1 until set, but both constructors overwrite it with ColIndex.
    ''' </summary>
    Private iColumn As Integer = -1
    Private iRow As Integer = -1
    Private bMaxWidth As Boolean = False
    Private bMultiLine As Boolean = True
    Private iMarginLeft As Integer = 0
    Private iMarginTop As Integer = 0

    ''' <summary>
    ''' Every argument after the text is optional, and BackColor and ForeColor are not parameters
    ''' here, so they keep their field defaults of Transparent and Black.
    ''' </summary>
    Public Sub New(ByVal ColIndex As Integer, ByVal strText As String, Optional ByVal FontText As Font = Nothing, _
                Optional ByVal bMaxWidthValue As Boolean = False, Optional ByVal bMultiLineValue As Boolean = True, _
                   Optional ByVal TextAlign As HorizontalAlignment = HorizontalAlignment.Left, _
                Optional ByVal ColumnAlign As HorizontalAlignment = HorizontalAlignment.Left, _
                Optional ByVal BorderItem As BorderStyle = BorderStyle.None, Optional ByVal iMarginLeftValue As Integer = 0, _
                Optional ByVal iMarginTopValue As Integer = 0)

        Me.Column = ColIndex
        Me.Text = strText
        Me.Font = FontText
        Me.MaxWidth = bMaxWidthValue
        Me.MultiLine = bMultiLineValue
        Me.Border = BorderItem
        Me.TextAlignment = TextAlign
        Me.ItemAlignment = ColumnAlign
        ' The margin fields are written directly; the MarginLeft and MarginTop setters only store
        ' the value, so the result is the same as going through them.
        Me.iMarginLeft = iMarginLeftValue
        Me.iMarginTop = iMarginTopValue
    End Sub

    ''' <summary>
    ''' Takes every setting, the two colours included, with nothing optional, for callers that need
    ''' to set a background or text colour at construction.
    ''' </summary>
    Public Sub New(ByVal ColIndex As Integer, ByVal strText As String, ByVal FontText As Font, _
                ByVal bMaxWidthValue As Boolean, ByVal bMultiLineValue As Boolean, ByVal TextAlign As HorizontalAlignment, _
                ByVal ColumnAlign As HorizontalAlignment, ByVal ItemBackColor As Color, _
                ByVal BorderItem As BorderStyle, ByVal ForeColorText As Color, _
                ByVal iMarginLeftValue As Integer, ByVal iMarginTopValue As Integer)

        Me.Column = ColIndex
        Me.Text = strText
        Me.Font = FontText
        Me.MaxWidth = bMaxWidthValue
        Me.MultiLine = bMultiLineValue
        Me.BackColor = ItemBackColor
        Me.Border = BorderItem
        Me.ForeColor = ForeColorText
        Me.TextAlignment = TextAlign
        Me.ItemAlignment = ColumnAlign
        Me.iMarginLeft = iMarginLeftValue
        Me.iMarginTop = iMarginTopValue
    End Sub


    Public Property Column() As Integer
        Get
            Return iColumn
        End Get
        Set(ByVal value As Integer)
            iColumn = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property

    Public Property Font() As Font
        Get
            Return fFont
        End Get
        Set(ByVal value As Font)
            fFont = value
        End Set
    End Property

    Public Property MaxWidth() As Boolean
        Get
            Return bMaxWidth
        End Get
        Set(ByVal value As Boolean)
            bMaxWidth = value
        End Set
    End Property

    Public Property MultiLine() As Boolean
        Get
            Return bMultiLine
        End Get
        Set(ByVal value As Boolean)
            bMultiLine = value
        End Set
    End Property

    Public Property TextAlignment() As HorizontalAlignment
        Get
            Return haAlignText
        End Get
        Set(ByVal value As HorizontalAlignment)
            haAlignText = value
        End Set
    End Property

    Public Property ItemAlignment() As HorizontalAlignment
        Get
            Return haAlignColumn
        End Get
        Set(ByVal value As HorizontalAlignment)
            haAlignColumn = value
        End Set
    End Property

    Public Property BackColor() As Color
        Get
            Return cBackColor
        End Get
        Set(ByVal value As Color)
            cBackColor = value
        End Set
    End Property

    Public Property Border() As BorderStyle
        Get
            Return bsBorder
        End Get
        Set(ByVal value As BorderStyle)
            bsBorder = value
        End Set
    End Property

    Public Property ForeColor() As Color
        Get
            Return cForeColor
        End Get
        Set(ByVal value As Color)
            cForeColor = value
        End Set
    End Property

    Public Property MarginLeft() As Integer
        Get
            Return iMarginLeft
        End Get
        Set(ByVal value As Integer)
            iMarginLeft = value
        End Set
    End Property

    Public Property MarginTop() As Integer
        Get
            Return iMarginTop
        End Get
        Set(ByVal value As Integer)
            iMarginTop = value
        End Set
    End Property

    ''' <summary>
    ''' True when any formatting setting differs from its field default. Column, text and the two
    ''' margins are not part of the test.
    ''' </summary>
    Public ReadOnly Property Customized() As Boolean
        Get
            ' Or evaluates every operand, and a single differing setting makes the result True.
            ' For example, New(0, "a") leaves every default in place and gives False. New(0, "a",
            ' bMultiLineValue:=False) gives True through the last test. So does New(0, "a",
            ' ColumnAlign:=HorizontalAlignment.Center), through the column alignment test.
            Return fFont IsNot Nothing Or cBackColor <> Color.Transparent Or bsBorder <> BorderStyle.None Or cForeColor <> Color.Black _
        Or haAlignText <> HorizontalAlignment.Left Or haAlignColumn <> HorizontalAlignment.Left Or bMaxWidth Or bMultiLine = False
        End Get
    End Property

End Class
