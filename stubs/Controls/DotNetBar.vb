' Stand-in for the commercial DevComponents DotNetBar control suite: plain WinForms subclasses with
' just the members this project uses; settings only the designers set are plain fields.
Imports System.Collections.Generic

Namespace DevComponents.DotNetBar
    Public Enum eCornerType : Square : End Enum
    Public Enum eSymbolSet : Material : End Enum
    Public Enum eColorSchemePart : PanelBorder : PanelText : End Enum
    Public Enum eBorderType : SingleLine : End Enum
    Public Enum eBorderSide : None : All : End Enum
    Public Enum eDotNetBarStyle : VS2005 : Metro : StyleManagerControlled : End Enum
    Public Enum eButtonColor : BlueWithBackground : Orange : BlueOrb : End Enum
    Public Enum eButtonTextAlignment : Far : End Enum
    Public Enum eItemAlignment : Near : Far : End Enum
    Public Enum eMenuVisibility : VisibleAlways : End Enum
    Public Enum eSliderLabelPosition : Top : End Enum

    Public Class ElementStyle
        Public BackColor, BackColor2 As Color, CornerType As eCornerType, [Class] As String
    End Class

    Public Class StyleColor
        Public Color As Color, ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Public ReadOnly BackColor1, BackColor2, BorderColor, ForeColor As New StyleColor
        Public Alignment As StringAlignment, Border As eBorderType, BorderSide As eBorderSide
        Public BorderWidth, GradientAngle As Integer
    End Class

    ' Owner is the control showing the item.
    Public Class BaseItem
        Inherits ComponentModel.Component
        Friend Owner As Control
        Private _text As String = ""
        Public Event Click As EventHandler
        Public Property Name As String
        Public Property Visible As Boolean = True
        Public Property Symbol As String
        Public Property Checked As Boolean
        Public SymbolSet As eSymbolSet, SymbolSize As Single
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Refresh()
            End Set
        End Property
        Public Sub Refresh()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Public Property Font As Font
        Public Property ForeColor As Color
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem
        Public ReadOnly BackStyle As New ElementStyle
        Public ChunkGradientAngle As Single, ItemAlignment As eItemAlignment, MenuVisibility As eMenuVisibility
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public ShowSubItems As Boolean
    End Class

    Public Class RadialMenuItem : Inherits BaseItem : End Class

    Public Class PanelEx
        Inherits Panel
        Public ReadOnly Style As New ItemStyle
        Public CanvasColor, DisabledBackColor As Color, ColorSchemeStyle As eDotNetBarStyle
        ' Style.BackColor1, once set, is the BackColor.
        Public Overrides Property BackColor As Color
            Get
                Return If(Style Is Nothing OrElse Style.BackColor1.Color.IsEmpty, MyBase.BackColor, Style.BackColor1.Color)
            End Get
            Set(value As Color)
                MyBase.BackColor = value
            End Set
        End Property
    End Class

    Public Class ExpandablePanel
        Inherits Panel
        Public TitleText As String
    End Class

    Public Class DockSite : Inherits Panel : End Class

    Public Class ButtonX
        Inherits Button
        Public ReadOnly Property SubItems As New List(Of BaseItem)
        ''' <summary>
        ''' In this stub Symbol is only stored and never drawn, unlike DotNetBar's ButtonX, which
        ''' paints the symbol glyph on the button.
        ''' </summary>
        Public Property Symbol As String
        Public SymbolColor, TextColor As Color, SymbolSet As eSymbolSet, SymbolSize As Single
        Public ColorTable As eButtonColor, Style As eDotNetBarStyle, TextAlignment As eButtonTextAlignment
        Public FocusCuesEnabled, ShowSubItems, DisabledImagesGrayScale As Boolean, SubItemsExpandWidth As Integer
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Symbol is only stored here and the label never draws it, unlike DotNetBar's LabelX,
        ''' which shows the symbol with its text.
        ''' </summary>
        Public Property Symbol As String
        Public Style As eDotNetBarStyle, SymbolSet As eSymbolSet, SymbolSize As Single, TextAlignment As StringAlignment
    End Class

    ' A click opens Items as its ContextMenuStrip.
    Public Class RadialMenu
        Inherits Button
        Public ReadOnly Property Items As New List(Of BaseItem)
        Public Property Symbol As String
        ''' <summary>
        ''' A click here opens a plain drop-down of the items below the button, not the circular
        ''' menu that DotNetBar's RadialMenu shows.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If ContextMenuStrip Is Nothing Then ContextMenuStrip = New ContextMenuStrip
            ContextMenuStrip.Items.Clear()
            For Each it As BaseItem In Items
                Dim entry As New ToolStripMenuItem(it.Text) With {.Checked = it.Checked, .Visible = it.Visible}
                AddHandler entry.Click, Sub() it.RaiseClick()
                ContextMenuStrip.Items.Add(entry)
            Next
            ContextMenuStrip.Show(Me, 0, Height)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Ribbon
    Public Class RibbonClientPanel : Inherits Panel : End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro
    ' Paints the texts of its visible LabelItems.
    Public Class MetroStatusBar
        Inherits Control
        Public ReadOnly BackgroundStyle As New ElementStyle
        Public ReadOnly Property Items As New List(Of BaseItem)
        Public ContainerControlProcessDialogKey, DragDropSupport As Boolean, LicenseKey As String

        ''' <summary>
        ''' Only visible LabelItems are drawn, left to right; ProgressBarItem, ButtonItem and any
        ''' other item kind in Items are skipped, unlike DotNetBar's MetroStatusBar, which shows
        ''' them.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not BackgroundStyle.BackColor.IsEmpty Then e.Graphics.Clear(BackgroundStyle.BackColor)
            Dim x As Integer = 4
            For Each it As BaseItem In Items
                it.Owner = Me
                Dim l As LabelItem = TryCast(it, LabelItem)
                If l Is Nothing OrElse Not l.Visible Then Continue For
                Dim f As Font = If(l.Font, Font)
                TextRenderer.DrawText(e.Graphics, l.Text, f, New Rectangle(x, 0, Width, Height), If(l.ForeColor.IsEmpty, ForeColor, l.ForeColor), TextFormatFlags.VerticalCenter)
                x += TextRenderer.MeasureText(l.Text, f).Width + 8
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Border As New ElementStyle
        Public DisabledBackColor, DisabledForeColor, WatermarkColor As Color, PreventEnterBeep As Boolean
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Style As eDotNetBarStyle
        ' Owner-drawn modes still show the item text.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter)
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class ProgressBarX : Inherits ProgressBar : End Class

    ' A track bar with its Text shown in a label at the left.
    Public Class Slider
        Inherits Control
        Private ReadOnly _bar As New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None, .Dock = DockStyle.Fill, .Maximum = 100}
        Private ReadOnly _label As New Label With {.Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
        Public Event ValueChanged As EventHandler
        Public ReadOnly BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' LabelPosition is never read, and the label always sits docked at the left, whereas
        ''' DotNetBar's Slider places its text by LabelPosition.
        ''' </summary>
        Public FocusCuesEnabled As Boolean, LabelPosition As eSliderLabelPosition, Style As eDotNetBarStyle

        Public Sub New()
            Controls.Add(_bar)
            Controls.Add(_label)
            AddHandler _bar.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub

        Public Property Value As Integer
            Get
                Return _bar.Value
            End Get
            Set(value As Integer)
                _bar.Value = Math.Max(_bar.Minimum, Math.Min(_bar.Maximum, value))
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return _bar.Maximum
            End Get
            Set(value As Integer)
                _bar.Maximum = value
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return _bar.Minimum
            End Get
            Set(value As Integer)
                _bar.Minimum = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return _label?.Text
            End Get
            Set(value As String)
                If _label IsNot Nothing Then _label.Text = value
            End Set
        End Property
    End Class

    ' Draws its Symbol text centred.
    Public Class SymbolBox
        Inherits Control
        Private _symbol As String
        Public ReadOnly BackgroundStyle As New ElementStyle
        Public SymbolColor As Color, SymbolSet As eSymbolSet, SymbolSize As Single

        Public Property Symbol As String
            Get
                Return _symbol
            End Get
            Set(value As String)
                _symbol = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The symbol is drawn as ordinary text in the control's own font family, and SymbolSet is
        ''' ignored; DotNetBar's SymbolBox draws the glyph from its symbol font set.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim s As String = (_symbol & "").Replace(ChrW(0), "")
            If s <> "" Then
                Using f As New Font(Font.FontFamily, If(SymbolSize > 0, SymbolSize, Font.Size))
                    TextRenderer.DrawText(e.Graphics, s, f, ClientRectangle, If(SymbolColor.IsEmpty, ForeColor, SymbolColor), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End Using
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

    ' A line in ForeColor across the middle, along the longer side.
    Public Class Line
        Inherits Control
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using p As New Pen(ForeColor)
                If Width >= Height Then e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2) Else e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace
