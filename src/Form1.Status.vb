Imports Microsoft.WindowsMobile.Gestures
Imports Microsoft.WindowsMobile.Status
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The device shows every form full-screen, with no frame; the designer's size is only its
        ' canvas.
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Bounds = Screen.PrimaryScreen.Bounds
        ' Me.Width = 240 is a comparison, not an assignment, so LoadPictures gets True only when
        ' the screen bounds set on the line above are 240 pixels wide; moving the Bounds line
        ' below this call would test the designer's width instead.
        LoadPictures(Me.Width = 240)
        ArrangePages()
        SetBackColor()
        LoadSettings()
        LoadFavItemsFromText()
        BuildShortcuts()
        ' Built once here; the two settings decide whether Pictures_Click and Arrow_Click build
        ' them again on each visit.
        BuildPictureList()
        PopulateProgramsList()

        mStringFormat.Alignment = StringAlignment.Center
        mStringFormatLeft.Alignment = StringAlignment.Near
        ' Calender.Width / 2 is floating-point division, so a 240-wide Calender gives 120 and a
        ' 241-wide one gives 120.5 before any conversion to DrawX's type.
        DrawX = Calender.Width / 2
        OwnerText = SystemState.OwnerName

        ' The watchers are not WithEvents, so each Changed is joined here and run once for the
        ' first picture.
        AddHandler Callstate.Changed, AddressOf Callstate_Changed
        AddHandler SMSstate.Changed, AddressOf SMSstate_Changed
        AddHandler mEmail.Changed, AddressOf mEmail_Changed
        AddHandler mAppointment.Changed, AddressOf mAppointment_Changed
        AddHandler mToday.Changed, AddressOf mToday_Changed
        AddHandler mTime.Changed, AddressOf mTime_Changed
        AddHandler signal.Changed, AddressOf signal_Changed
        AddHandler Battery.Changed, AddressOf Battery_Changed
        ' None of these handlers reads sender or e, so calling them with Nothing and
        ' EventArgs.Empty has the same effect as a real Changed event.
        Callstate_Changed(Nothing, EventArgs.Empty)
        SMSstate_Changed(Nothing, EventArgs.Empty)
        mEmail_Changed(Nothing, EventArgs.Empty)
        mAppointment_Changed(Nothing, EventArgs.Empty)
        mToday_Changed(Nothing, EventArgs.Empty)
        mTime_Changed(Nothing, EventArgs.Empty)
        signal_Changed(Nothing, EventArgs.Empty)
        Battery_Changed(Nothing, EventArgs.Empty)

        ' The Arrow's page cycle starts at Home.
        PageHome = True
    End Sub

    Private Sub Callstate_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' Phone.Refresh repaints at once, so CallCount is stored first so that any paint code
        ' reading it sees the new count.
        CallCount = SystemState.PhoneMissedCalls
        Phone.Refresh()
    End Sub

    Private Sub SMSstate_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SMSCount = SystemState.MessagingSmsUnread
        SMS.Refresh()
    End Sub

    Private Sub mEmail_Changed(ByVal sender As Object, ByVal e As EventArgs)
        EmailChanged()
    End Sub

    Private Sub mAppointment_Changed(ByVal sender As Object, ByVal e As EventArgs)
        AppointmentChanged()
        Appointments.Refresh()
    End Sub

    Private Sub mToday_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' The two format strings give the weekday name on one line, then the day, month name and
        ' four-digit year on the next, in the current culture's names.
        CalenderText = SystemState.Date.ToString("dddd") & vbCrLf & SystemState.Date.ToString("d MMMM yyyy")
        Calender.Refresh()
    End Sub

    Private Sub mTime_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' ToShortTimeString follows the current culture's short time pattern, so the label's width
        ' and format vary with regional settings.
        lblTime.Text = SystemState.Time.ToShortTimeString
    End Sub

    ''' <summary>
    ''' Strength runs from 0 to 100; each fifth of it shows one more bar.
    ''' </summary>
    Private Sub signal_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' Select Case takes the first matching case, so the thresholds must stay in descending
        ' order: 80 shows Qsignal_4, 79 shows Qsignal_3, 55 falls to the >= 40 case, and anything
        ' below 20 shows Qsignal_0.
        Select Case SystemState.PhoneSignalStrength
            Case Is >= 80
                pbSignalFull.Image = My.Resources.Rs1.Qsignal_4
            Case Is >= 60
                pbSignalFull.Image = My.Resources.Rs1.Qsignal_3
            Case Is >= 40
                pbSignalFull.Image = My.Resources.Rs1.Qsignal_2
            Case Is >= 20
                pbSignalFull.Image = My.Resources.Rs1.Qsignal_1
            Case Else
                pbSignalFull.Image = My.Resources.Rs1.Qsignal_0
        End Select
    End Sub

    Private Sub Battery_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' Case Else covers VeryLow and any other value not named above, so every reading sets some
        ' picture.
        Select Case SystemState.PowerBatteryStrength
            Case BatteryLevel.VeryHigh
                pbBatt.Image = My.Resources.Rs1.Qbat_veryhigh
            Case BatteryLevel.High
                pbBatt.Image = My.Resources.Rs1.Qbat_high
            Case BatteryLevel.Medium
                pbBatt.Image = My.Resources.Rs1.Qbat_medium
            Case BatteryLevel.Low
                pbBatt.Image = My.Resources.Rs1.Qbat_low
            Case Else
                pbBatt.Image = My.Resources.Rs1.Qbat_verylow
        End Select
    End Sub

End Class
