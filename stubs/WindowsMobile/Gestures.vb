' Stand-in for the Windows Mobile device's Microsoft.WindowsMobile.Gestures: a flick is a mouse drag
' on the target control, and the physics engine scrolls the extent with it until it comes to rest.

Namespace Microsoft.WindowsMobile.Gestures

    Public Class GestureScrollEventArgs
        Inherits EventArgs

        ''' <summary>The drag's direction in degrees, counter-clockwise from the right: 90 is up.</summary>
        Public ReadOnly Angle As Integer
        ''' <summary>The drag's speed in pixels a second.</summary>
        Public ReadOnly Velocity As Integer

        Public Sub New(ByVal angle As Integer, ByVal velocity As Integer)
            Me.Angle = angle
            Me.Velocity = velocity
        End Sub
    End Class

    ''' <summary>
    ''' Raises Scroll when the pointer is pressed on the target or a control inside it, dragged past a
    ''' few pixels and released.
    ''' </summary>
    Public Class GestureRecognizer

        Private Const DragPixels As Integer = 5
        Public Event Scroll As EventHandler(Of GestureScrollEventArgs)

        Private mTarget As Control
        Private mStart As Point
        Private mStartTime As DateTime
        Private mPressed As Boolean

        Public Property TargetControl() As Control
            Get
                Return mTarget
            End Get
            Set(ByVal value As Control)
                If mTarget IsNot Nothing Then Hook(mTarget, False)
                mTarget = value
                mPressed = False
                If mTarget IsNot Nothing Then Hook(mTarget, True)
            End Set
        End Property

        Private Sub Hook(ByVal ctrl As Control, ByVal attach As Boolean)
            If attach Then
                AddHandler ctrl.MouseDown, AddressOf Pointer_Down
                AddHandler ctrl.MouseUp, AddressOf Pointer_Up
            Else
                RemoveHandler ctrl.MouseDown, AddressOf Pointer_Down
                RemoveHandler ctrl.MouseUp, AddressOf Pointer_Up
            End If
            For Each child As Control In ctrl.Controls
                Hook(child, attach)
            Next
        End Sub

        ' Points are taken from the pointer on the screen, not from e.Location: a control that moves
        ' between the press and the release (a tile that flies out in its Click) would turn a tap
        ' into a flick.
        Private Sub Pointer_Down(ByVal sender As Object, ByVal e As MouseEventArgs)
            mStart = Control.MousePosition
            mStartTime = DateTime.Now
            mPressed = True
        End Sub

        Private Sub Pointer_Up(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Not mPressed Then Return
            mPressed = False
            Dim endPoint As Point = Control.MousePosition
            Dim dx As Integer = endPoint.X - mStart.X
            Dim dy As Integer = mStart.Y - endPoint.Y
            Dim distance As Double = Math.Sqrt(dx * dx + dy * dy)
            If distance <= DragPixels Then Return
            Dim seconds As Double = Math.Max(0.01, (DateTime.Now - mStartTime).TotalSeconds)
            Dim angle As Integer = CInt(Math.Atan2(dy, dx) * 180 / Math.PI)
            RaiseEvent Scroll(Me, New GestureScrollEventArgs(angle, CInt(distance / seconds)))
        End Sub

    End Class

    ''' <summary>
    ''' Start moves the extent up or down with a flick, slowing to rest on a timer; its Top stays
    ''' between the viewport's bottom less the extent's height and 0. Stop halts it.
    ''' </summary>
    Public Class PhysicsEngine

        Private Const StepMilliseconds As Integer = 20
        ''' <summary>Deceleration in pixels a second, each second.</summary>
        Private Const Friction As Double = 1500
        Private WithEvents Ticker As New Timer With {.Interval = StepMilliseconds}
        Private mSpeed As Double
        Private mTop As Double

        Public Property ExtentControl As Control
        Public Property ViewportControl As Control

        Public Sub Start(ByVal angle As Integer, ByVal velocity As Integer)
            If ExtentControl Is Nothing OrElse ViewportControl Is Nothing Then Return
            ' Content follows the finger: an upward flick (positive speed) lowers Top.
            mSpeed = velocity * Math.Sin(angle * Math.PI / 180)
            mTop = ExtentControl.Top
            Ticker.Enabled = True
        End Sub

        Public Sub [Stop]()
            Ticker.Enabled = False
            mSpeed = 0
        End Sub

        Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
            If ExtentControl Is Nothing OrElse ViewportControl Is Nothing Then
                [Stop]()
                Return
            End If
            Dim seconds As Double = StepMilliseconds / 1000
            Dim lowest As Integer = Math.Min(0, ViewportControl.Bottom - ExtentControl.Height)
            mTop = Math.Max(lowest, Math.Min(0, mTop - mSpeed * seconds))
            ExtentControl.Top = CInt(mTop)
            Dim slower As Double = Math.Abs(mSpeed) - Friction * seconds
            If slower <= 0 OrElse mTop = 0 OrElse mTop = lowest Then
                [Stop]()
            Else
                mSpeed = Math.Sign(mSpeed) * slower
            End If
        End Sub

    End Class

End Namespace
