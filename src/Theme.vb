' The element type of the theme controls' Colors arrays.
Public Class Bloom
End Class

' Settings that the designer sets on every theme container; SytarixTheme hands the form-level ones to its Form.
Public MustInherit Class SytarixContainer
    Inherits ContainerControl
    ''' <summary>
    ''' BorderStyle, StartPosition and TransparencyKey reach the window only through SytarixTheme,
    ''' which copies them to its parent Form when it is parented.
    ''' </summary>
    Public Property BorderStyle As FormBorderStyle
    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property Image As Image
    ''' <summary>
    ''' Movable lets SytarixTheme start a drag from its title strip; NoRounding makes Round return a
    ''' plain rectangle instead of the rounded outline.
    ''' </summary>
    Public Property Movable As Boolean
    Public Property NoRounding As Boolean
    Public Property Sizable As Boolean
    Public Property SmartBounds As Boolean
    Public Property StartPosition As FormStartPosition
    Public Property TransparencyKey As Color
    Public Property Transparent As Boolean

    Sub New()
        ' ResizeRedraw repaints the whole control on every resize, since each outline is sized
        ' from Width and Height; double buffering keeps the repaints from flickering.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' Builds an outline with corner arcs 8 pixels across, going clockwise from the top-left. For
    ''' (0,0,100,50) the arcs' boxes sit at (0,0), (92,0), (92,42) and (0,42), and CloseFigure joins
    ''' the last arc back to the first. With noRounding the path is just r.
    ''' </summary>
    Friend Shared Function Round(ByVal r As Rectangle, ByVal noRounding As Boolean) As Drawing2D.GraphicsPath
        Round = New Drawing2D.GraphicsPath
        If noRounding Then Round.AddRectangle(r) : Exit Function
        Round.AddArc(r.X, r.Y, 8, 8, 180, 90)
        Round.AddArc(r.Right - 8, r.Y, 8, 8, 270, 90)
        Round.AddArc(r.Right - 8, r.Bottom - 8, 8, 8, 0, 90)
        Round.AddArc(r.X, r.Bottom - 8, 8, 8, 90, 90)
        Round.CloseFigure()
    End Function
End Class

' The frame of the borderless window: paints it with its title, and drags the form by its title strip.
Public Class SytarixTheme
    Inherits SytarixContainer
    ''' <summary>
    ''' Drag holds the point inside the control where a title-strip drag began, and is Nothing while
    ''' no drag is under way.
    ''' </summary>
    Private Drag As Point?

    ''' <summary>
    ''' The form-level settings are copied when the theme is placed on a Form; placed on any other
    ''' parent, it changes nothing.
    ''' </summary>
    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        Dim form As Form = TryCast(Parent, Form)
        If form Is Nothing Then Return
        form.FormBorderStyle = BorderStyle
        form.StartPosition = StartPosition
        form.TransparencyKey = TransparencyKey
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Clearing to TransparencyKey first gives the pixels outside the rounded corners the key
        ' colour, so they show through when the Form uses the same key.
        e.Graphics.Clear(TransparencyKey)
        Using back As New SolidBrush(BackColor), strip As New SolidBrush(Color.FromArgb(45, 45, 45))
            e.Graphics.FillPath(back, Round(New Rectangle(0, 0, Width, Height), NoRounding))
            ' The strip is 32 pixels tall starting at y=1, so it covers rows 1 to 32; this is why
            ' OnMouseDown treats y below 33 as the strip.
            e.Graphics.FillRectangle(strip, 1, 1, Width - 2, 32)
        End Using
        TextRenderer.DrawText(e.Graphics, Text, Font, New Point(10, 10), Color.White)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' A drag starts only on a left press with y from 0 to 32, and only when Movable is set.
        If Movable And e.Button = MouseButtons.Left And e.Y < 33 Then Drag = e.Location
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        ' Moves the form by how far the cursor has moved from the press point, and the control
        ' moves with the form. So the press point stays under the cursor: pressed at (10,10) and
        ' moved to (40,25), the form shifts by (30,15).
        If Drag.HasValue Then FindForm.Location += New Size(e.X - Drag.Value.X, e.Y - Drag.Value.Y)
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        ' Any button release ends the drag.
        Drag = Nothing
        MyBase.OnMouseUp(e)
    End Sub
End Class

' A captioned panel for the controls inside it.
Public Class SytarixGroupbox
    Inherits SytarixContainer

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The outline is drawn one pixel smaller than the control so that its right and bottom
        ' edges fall inside it.
        e.Graphics.DrawPath(Pens.DimGray, Round(New Rectangle(0, 0, Width - 1, Height - 1), NoRounding))
        TextRenderer.DrawText(e.Graphics, Text, Font, CaptionBounds, Color.White)
    End Sub

    ''' <summary>
    ''' Bounds for the caption; subclasses override this to move the caption without repainting
    ''' anything else.
    ''' </summary>
    Protected Overridable ReadOnly Property CaptionBounds As Rectangle
        Get
            Return New Rectangle(0, 0, Width, 24)
        End Get
    End Property
End Class

' A captioned panel with its caption under the controls.
Public Class SytarixUnderGroupbox
    Inherits SytarixGroupbox

    Protected Overrides ReadOnly Property CaptionBounds As Rectangle
        Get
            ' A 24-pixel band whose bottom edge is 6 pixels above the control's bottom: for Height
            ' 100 it covers y 70 to 93.
            Return New Rectangle(0, Height - 30, Width, 24)
        End Get
    End Property
End Class

' A themed button: paints its face and Text, and raises Click when clicked.
Public Class SytarixButton
    Inherits Control
    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property Image As Image
    Public Property NoRounding As Boolean
    Public Property Transparent As Boolean

    Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Using face As New SolidBrush(Color.FromArgb(60, 60, 60))
            e.Graphics.FillPath(face, SytarixContainer.Round(New Rectangle(0, 0, Width - 1, Height - 1), NoRounding))
        End Using
        ' Drawing Caption rather than Text lets subclasses change the label without touching Text.
        TextRenderer.DrawText(e.Graphics, Caption, Font, ClientRectangle, Color.White)
    End Sub

    Protected Overridable ReadOnly Property Caption As String
        Get
            Return Text
        End Get
    End Property
End Class

' A button of the title strip: the same face, without its Text.
Public Class SytarixTopButton
    Inherits SytarixButton

    Protected Overrides ReadOnly Property Caption As String
        Get
            ' An empty caption leaves only the face painted, while Text stays set on the control.
            Return ""
        End Get
    End Property
End Class
