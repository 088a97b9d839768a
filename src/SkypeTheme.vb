' The skin of the main window: SkypeTheme (the window frame), SkypeButton and SkypeAdvertisement,
' each painted from a palette of named colours (Bloom).

Public Class Bloom
    Public Property Name As String
    Public Property Value As Color
End Class

' What the three skin controls share: the palette, the image, rounding and transparency.
Public MustInherit Class SkypeControl
    Inherits Control

    Protected ReadOnly Palette As New Dictionary(Of String, Color)
    Private _Image As Image
    Private _NoRounding As Boolean
    Private _Transparent As Boolean

    Protected Sub New(ByVal back As Color, ByVal border As Color, ByVal text As Color)
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        Palette("Back") = back
        Palette("Border") = border
        Palette("Text") = text
    End Sub

    ' Setting it replaces the colours whose names match; the others stay.
    Public Property Colors() As Bloom()
        Get
            Return Palette.Select(Function(p) New Bloom With {.Name = p.Key, .Value = p.Value}).ToArray()
        End Get
        Set(ByVal value As Bloom())
            For Each entry As Bloom In value
                If Palette.ContainsKey(entry.Name) Then Palette(entry.Name) = entry.Value
            Next
            Invalidate()
        End Set
    End Property

    ' The palette as one plain string: "Name=#RRGGBB;Name=#RRGGBB".
    Public Property Customization() As String
        Get
            Return String.Join(";", Palette.Select(Function(p) p.Key & "=" & ColorTranslator.ToHtml(p.Value)))
        End Get
        Set(ByVal value As String)
            Colors = (From part In value.Split(";"c) Where part.Contains("=") Let pair = part.Split("="c)
                      Select New Bloom With {.Name = pair(0).Trim(), .Value = ColorTranslator.FromHtml(pair(1).Trim())}).ToArray()
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _Image
        End Get
        Set(ByVal value As Image)
            _Image = value
            Invalidate()
        End Set
    End Property

    Public Property NoRounding() As Boolean
        Get
            Return _NoRounding
        End Get
        Set(ByVal value As Boolean)
            _NoRounding = value
            Invalidate()
        End Set
    End Property

    ' True paints no background of its own: the parent shows through.
    Public Property Transparent() As Boolean
        Get
            Return _Transparent
        End Get
        Set(ByVal value As Boolean)
            _Transparent = value
            BackColor = If(value, Color.Transparent, Color.Empty)
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    ' Paints what lies on the background, within the outline.
    Protected MustOverride Sub PaintSkin(ByVal g As Graphics)

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Using outline As Drawing2D.GraphicsPath = Shape(), border As New Pen(Palette("Border"))
            g.SetClip(outline)
            If Not Transparent Then Fill(g, "Back", ClientRectangle)
            PaintSkin(g)
            g.ResetClip()
            g.DrawPath(border, outline)
        End Using
        MyBase.OnPaint(e)
    End Sub

    ' The control's outline: its rectangle, with rounded corners unless NoRounding.
    Private Function Shape() As Drawing2D.GraphicsPath
        Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
        Dim path As New Drawing2D.GraphicsPath()
        If NoRounding Then
            path.AddRectangle(r)
        Else
            Const D As Integer = 8
            path.AddArc(r.X, r.Y, D, D, 180, 90)
            path.AddArc(r.Right - D, r.Y, D, D, 270, 90)
            path.AddArc(r.Right - D, r.Bottom - D, D, D, 0, 90)
            path.AddArc(r.X, r.Bottom - D, D, D, 90, 90)
            path.CloseFigure()
        End If
        Return path
    End Function

    Protected Sub Fill(ByVal g As Graphics, ByVal colour As String, ByVal r As Rectangle)
        Using b As New SolidBrush(Palette(colour))
            g.FillRectangle(b, r)
        End Using
    End Sub

    Protected Sub DrawText(ByVal g As Graphics, ByVal r As Rectangle, ByVal align As StringAlignment)
        Using b As New SolidBrush(Palette("Text")), f As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center}
            g.DrawString(Text, Font, b, r, f)
        End Using
    End Sub

    ' Draws Image at x, centred in the height of r; returns where the space after it starts.
    Protected Function DrawImage(ByVal g As Graphics, ByVal x As Integer, ByVal r As Rectangle) As Integer
        If Image Is Nothing Then Return x
        g.DrawImage(Image, x, r.Y + (r.Height - Image.Height) \ 2, Image.Width, Image.Height)
        Return x + Image.Width + 4
    End Function
End Class

' The window frame: a header band with Image and Text over the body. It docks in the form,
' gives that form its border style, start position and transparency key, and moves and sizes it.
Public Class SkypeTheme
    Inherits SkypeControl

    Private Const HeaderHeight As Integer = 30, Edge As Integer = 6
    Private _BorderStyle As FormBorderStyle = FormBorderStyle.None
    Private _StartPosition As FormStartPosition = FormStartPosition.WindowsDefaultLocation
    Private _TransparencyKey As Color = Color.Fuchsia
    Private DownAt As Point, DownSize As Size
    Private Moving, SizingX, SizingY As Boolean

    Public Property Movable As Boolean = True
    Public Property Sizable As Boolean = True
    Public Property SmartBounds As Boolean = True

    Public Sub New()
        MyBase.New(Color.FromArgb(245, 248, 251), Color.FromArgb(0, 120, 180), Color.White)
        Palette("Header") = Color.FromArgb(0, 175, 240)
    End Sub

    Public Property BorderStyle() As FormBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As FormBorderStyle)
            _BorderStyle = value
            ApplyToForm()
        End Set
    End Property

    Public Property StartPosition() As FormStartPosition
        Get
            Return _StartPosition
        End Get
        Set(ByVal value As FormStartPosition)
            _StartPosition = value
            ApplyToForm()
        End Set
    End Property

    ' The colour that the form leaves see-through: the rounded corners are painted in it.
    Public Property TransparencyKey() As Color
        Get
            Return _TransparencyKey
        End Get
        Set(ByVal value As Color)
            _TransparencyKey = value
            ApplyToForm()
            Invalidate()
        End Set
    End Property

    Private Sub ApplyToForm()
        Dim f As Form = FindForm()
        If f Is Nothing Then Return
        f.FormBorderStyle = BorderStyle
        f.StartPosition = StartPosition
        f.TransparencyKey = TransparencyKey
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
        ApplyToForm()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        If Transparent Then MyBase.OnPaintBackground(e) Else e.Graphics.Clear(TransparencyKey)
    End Sub

    Protected Overrides Sub PaintSkin(ByVal g As Graphics)
        Dim header As New Rectangle(0, 0, Width, HeaderHeight)
        Fill(g, "Header", header)
        Dim x As Integer = DrawImage(g, 8, header)
        DrawText(g, New Rectangle(x, 0, Width - x, HeaderHeight), StringAlignment.Near)
    End Sub

    ' The left button on the bottom or right edge sizes the form; on the header it moves it.
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim f As Form = FindForm()
        If e.Button <> MouseButtons.Left OrElse f Is Nothing Then Return
        DownAt = e.Location
        DownSize = f.Size
        SizingX = Sizable AndAlso e.X >= Width - Edge
        SizingY = Sizable AndAlso e.Y >= Height - Edge
        Moving = Movable AndAlso Not (SizingX OrElse SizingY) AndAlso e.Y < HeaderHeight
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim f As Form = FindForm()
        If e.Button <> MouseButtons.Left OrElse f Is Nothing Then Return
        If Moving Then
            ' The control moves with the form, so the pointer is brought back over DownAt.
            Dim p As Point = f.Location + New Size(e.X - DownAt.X, e.Y - DownAt.Y)
            If SmartBounds Then
                Dim area As Rectangle = Screen.FromControl(f).WorkingArea
                p = New Point(Math.Max(area.Left, Math.Min(p.X, area.Right - f.Width)),
                              Math.Max(area.Top, Math.Min(p.Y, area.Bottom - f.Height)))
            End If
            f.Location = p
        ElseIf SizingX OrElse SizingY Then
            f.Size = New Size(If(SizingX, DownSize.Width + e.X - DownAt.X, DownSize.Width),
                              If(SizingY, DownSize.Height + e.Y - DownAt.Y, DownSize.Height))
        End If
    End Sub
End Class

' A button face with Image, placed by ImageAllignmentMode, and Text, moved right by
' Text_Margin_Left. Its Click is Control's own.
Public Class SkypeButton
    Inherits SkypeControl

    Public Enum AllignMode
        Left
        Center
        Right
    End Enum

    Private _ImageAllignmentMode As AllignMode
    Private _Text_Margin_Left As Integer

    Public Sub New()
        MyBase.New(Color.FromArgb(0, 175, 240), Color.FromArgb(0, 120, 180), Color.White)
    End Sub

    Public Property ImageAllignmentMode() As AllignMode
        Get
            Return _ImageAllignmentMode
        End Get
        Set(ByVal value As AllignMode)
            _ImageAllignmentMode = value
            Invalidate()
        End Set
    End Property

    Public Property Text_Margin_Left() As Integer
        Get
            Return _Text_Margin_Left
        End Get
        Set(ByVal value As Integer)
            _Text_Margin_Left = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub PaintSkin(ByVal g As Graphics)
        If Image IsNot Nothing Then
            Select Case ImageAllignmentMode
                Case AllignMode.Left : DrawImage(g, 6, ClientRectangle)
                Case AllignMode.Center : DrawImage(g, (Width - Image.Width) \ 2, ClientRectangle)
                Case AllignMode.Right : DrawImage(g, Width - Image.Width - 6, ClientRectangle)
            End Select
        End If
        DrawText(g, New Rectangle(Text_Margin_Left, 0, Width - Text_Margin_Left, Height), StringAlignment.Center)
    End Sub
End Class

' A banner box with Image and Text.
Public Class SkypeAdvertisement
    Inherits SkypeControl

    Public Sub New()
        MyBase.New(Color.FromArgb(255, 250, 225), Color.FromArgb(230, 190, 90), Color.FromArgb(90, 70, 20))
    End Sub

    Protected Overrides Sub PaintSkin(ByVal g As Graphics)
        Dim x As Integer = DrawImage(g, 6, ClientRectangle)
        DrawText(g, New Rectangle(x, 0, Width - x, Height), StringAlignment.Center)
    End Sub
End Class
