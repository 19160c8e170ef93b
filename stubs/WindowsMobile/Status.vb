' Stand-in for the Windows Mobile device's Microsoft.WindowsMobile.Status: the device's state is read
' from systemstate.txt in the current folder, one Name=Value line per property; Time and Date come
' from the clock.
Imports System.IO

Namespace Microsoft.WindowsMobile.Status

    ''' <summary>
    ''' Only these eight properties exist in this stub; the device's SystemProperty enum has many
    ''' more.
    ''' </summary>
    Public Enum SystemProperty
        MessagingSmsUnread
        PhoneMissedCalls
        Time
        PhoneSignalStrength
        PowerBatteryStrength
        CalendarAppointment
        [Date]
        MessagingTotalEmailUnread
    End Enum

    Public Enum BatteryLevel
        VeryLow
        Low
        Medium
        High
        VeryHigh
    End Enum

    ''' <summary>
    ''' Watches one property. A shared Windows Forms timer re-reads systemstate.txt each second and
    ''' raises Changed, on the thread that made the first watcher, on each watcher whose value moved.
    ''' </summary>
    Public Class SystemState

        Public Event Changed As EventHandler

        Private Shared ReadOnly Watchers As New List(Of WeakReference)
        Private Shared WithEvents Ticker As Timer
        Private ReadOnly mProperty As SystemProperty
        Private mLast As String

        Public Sub New(ByVal prop As SystemProperty)
            mProperty = prop
            mLast = ValueOf(prop)
            Watchers.Add(New WeakReference(Me))
            If Ticker Is Nothing Then
                ' Changes are found here by re-reading systemstate.txt on a one-second Windows
                ' Forms timer, which ticks only while the thread that made the first watcher pumps
                ' messages. The device's own SystemState is notified of changes by the system and
                ' does not poll.
                Ticker = New Timer With {.Interval = 1000, .Enabled = True}
            End If
        End Sub

        Private Shared Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
            Watchers.RemoveAll(Function(w) Not w.IsAlive)
            For Each w As WeakReference In Watchers.ToArray()
                Dim state As SystemState = TryCast(w.Target, SystemState)
                If state IsNot Nothing Then state.Poll()
            Next
        End Sub

        Private Sub Poll()
            Dim now As String = ValueOf(mProperty)
            If now <> mLast Then
                mLast = now
                RaiseEvent Changed(Me, EventArgs.Empty)
            End If
        End Sub

        Private Shared Function ValueOf(ByVal prop As SystemProperty) As String
            Select Case prop
                Case SystemProperty.MessagingSmsUnread : Return CStr(MessagingSmsUnread)
                Case SystemProperty.PhoneMissedCalls : Return CStr(PhoneMissedCalls)
                Case SystemProperty.Time : Return Time.ToString("yyyy-MM-dd HH:mm")
                Case SystemProperty.PhoneSignalStrength : Return CStr(PhoneSignalStrength)
                Case SystemProperty.PowerBatteryStrength : Return PowerBatteryStrength.ToString()
                Case SystemProperty.CalendarAppointment
                    Return CalendarNextAppointmentSubject & vbLf & CalendarNextAppointmentStart.ToString("o") & vbLf & CalendarNextAppointmentLocation
                Case SystemProperty.Date : Return [Date].ToString("yyyy-MM-dd")
                Case Else : Return CStr(MessagingTotalEmailUnread)
            End Select
        End Function

        ''' <summary>The value of one Name=Value line of systemstate.txt; "" with no file or no line.</summary>
        Private Shared Function Read(ByVal name As String) As String
            If File.Exists("systemstate.txt") Then
                For Each line As String In File.ReadAllLines("systemstate.txt")
                    Dim cut As Integer = line.IndexOf("="c)
                    If cut > 0 AndAlso line.Substring(0, cut).Trim() = name Then Return line.Substring(cut + 1).Trim()
                Next
            End If
            Return ""
        End Function

        Private Shared Function ReadNumber(ByVal name As String) As Integer
            Dim value As Integer
            Integer.TryParse(Read(name), value)
            Return value
        End Function

        Public Shared ReadOnly Property PhoneMissedCalls() As Integer
            Get
                Return ReadNumber("PhoneMissedCalls")
            End Get
        End Property

        Public Shared ReadOnly Property MessagingSmsUnread() As Integer
            Get
                Return ReadNumber("MessagingSmsUnread")
            End Get
        End Property

        Public Shared ReadOnly Property MessagingTotalEmailUnread() As Integer
            Get
                Return ReadNumber("MessagingTotalEmailUnread")
            End Get
        End Property

        Public Shared ReadOnly Property PhoneSignalStrength() As Integer
            Get
                Return Math.Max(0, Math.Min(100, ReadNumber("PhoneSignalStrength")))
            End Get
        End Property

        Public Shared ReadOnly Property PowerBatteryStrength() As BatteryLevel
            Get
                Dim level As BatteryLevel
                [Enum].TryParse(Read("PowerBatteryStrength"), True, level)
                Return level
            End Get
        End Property

        Public Shared ReadOnly Property OwnerName() As String
            Get
                Return Read("OwnerName")
            End Get
        End Property

        Public Shared ReadOnly Property CalendarNextAppointmentSubject() As String
            Get
                Return Read("CalendarNextAppointmentSubject")
            End Get
        End Property

        ''' <summary>DateTime.MinValue when there is no appointment.</summary>
        Public Shared ReadOnly Property CalendarNextAppointmentStart() As DateTime
            Get
                Dim start As DateTime
                DateTime.TryParse(Read("CalendarNextAppointmentStart"), start)
                Return start
            End Get
        End Property

        Public Shared ReadOnly Property CalendarNextAppointmentLocation() As String
            Get
                Return Read("CalendarNextAppointmentLocation")
            End Get
        End Property

        Public Shared ReadOnly Property Time() As DateTime
            Get
                Return DateTime.Now
            End Get
        End Property

        Public Shared ReadOnly Property [Date]() As DateTime
            Get
                Return DateTime.Today
            End Get
        End Property

    End Class

End Namespace
