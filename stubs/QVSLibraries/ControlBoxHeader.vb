' Stand-in for the QVS suite's header control, which is outside this program. It serves as a
' form's title bar: it draws Caption in CaptionFont over its BackgroundImage, with close, maximise
' and minimise buttons at its right. Close raises CloseForm; maximise and minimise act on the form
' that holds it. The forms know it under two names, BRIRENIXControlBox and DASControlBox.
Namespace BRIRENIXControlBoxHeader

    Public Class BRIRENIXControlBox
        Inherits UserControl

        Public Event CloseForm()

        Private m_strCaption As String = ""
        Private m_intHover As Integer = -1 'The button under the mouse, -1 for none

        Public Property CaptionFont As Font = Control.DefaultFont
        Public Property CloseVisible As Boolean = True
        Public Property CloseEnabled As Boolean = True
        Public Property CloseBackColour As Color = Color.Transparent
        Public Property CloseHoverColour As Color = Color.Red
        Public Property MaximiseVisible As Boolean = True
        Public Property MaximiseEnabled As Boolean = True
        Public Property MaxBackColour As Color = Color.Transparent
        Public Property MaxHoverColour As Color = Color.SteelBlue
        Public Property MinimiseVisible As Boolean = True
        Public Property MinimiseEnabled As Boolean = True
        Public Property MinBackColour As Color = Color.Transparent
        Public Property MinHoverColour As Color = Color.SteelBlue

        Public Property Caption() As String
            Get
                Return m_strCaption
            End Get
            Set(ByVal value As String)
                m_strCaption = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The square of each button from the right edge: 0 close, 1 maximise, 2 minimise. A hidden
        ''' button takes no room and its square is empty.
        ''' </summary>
        Private Function ButtonSquares() As Rectangle()
            Dim bVisible() As Boolean = {CloseVisible, MaximiseVisible, MinimiseVisible}
            Dim squares(2) As Rectangle
            Dim intLeft As Integer = Me.Width
            For i As Integer = 0 To 2
                If bVisible(i) Then
                    intLeft -= Me.Height
                    squares(i) = New Rectangle(intLeft, 0, Me.Height, Me.Height)
                End If
            Next
            Return squares
        End Function

        Private Function ButtonAt(ByVal pnt As Point) As Integer
            Return Array.FindIndex(ButtonSquares(), Function(r) r.Contains(pnt))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, m_strCaption, CaptionFont, New Point(4, (Me.Height - CaptionFont.Height) \ 2), Me.ForeColor)

            Dim squares() As Rectangle = ButtonSquares()
            Dim bEnabled() As Boolean = {CloseEnabled, MaximiseEnabled, MinimiseEnabled}
            Dim backColours() As Color = {CloseBackColour, MaxBackColour, MinBackColour}
            Dim hoverColours() As Color = {CloseHoverColour, MaxHoverColour, MinHoverColour}
            For i As Integer = 0 To 2
                If Not squares(i).IsEmpty Then
                    Using brush As New SolidBrush(If(i = m_intHover AndAlso bEnabled(i), hoverColours(i), backColours(i)))
                        e.Graphics.FillRectangle(brush, squares(i))
                    End Using
                    Dim glyph As Rectangle = Rectangle.Inflate(squares(i), -Me.Height \ 4, -Me.Height \ 4)
                    Using pen As New Pen(If(bEnabled(i), Me.ForeColor, SystemColors.GrayText))
                        Select Case i
                            Case 0 'close: a cross
                                e.Graphics.DrawLine(pen, glyph.Left, glyph.Top, glyph.Right, glyph.Bottom)
                                e.Graphics.DrawLine(pen, glyph.Left, glyph.Bottom, glyph.Right, glyph.Top)
                            Case 1 'maximise: a box
                                e.Graphics.DrawRectangle(pen, glyph)
                            Case 2 'minimise: a bar
                                e.Graphics.DrawLine(pen, glyph.Left, glyph.Bottom, glyph.Right, glyph.Bottom)
                        End Select
                    End Using
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim intButton As Integer = ButtonAt(e.Location)
            If intButton <> m_intHover Then
                m_intHover = intButton
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            m_intHover = -1
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim frm As Form = FindForm()
            Select Case ButtonAt(e.Location)
                Case 0
                    If CloseEnabled Then RaiseEvent CloseForm()
                Case 1
                    If MaximiseEnabled Then
                        frm.WindowState = If(frm.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
                    End If
                Case 2
                    If MinimiseEnabled Then frm.WindowState = FormWindowState.Minimized
            End Select
        End Sub

    End Class

End Namespace

Namespace DASControlBoxHeader

    ''' <summary>
    ''' The same header control under the name that FPopup uses.
    ''' </summary>
    Public Class DASControlBox
        Inherits BRIRENIXControlBoxHeader.BRIRENIXControlBox
    End Class

End Namespace
