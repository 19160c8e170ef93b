' Declares the main form of a phone-style shell: panels for the home, programs,
' favourite-programs, office, search and pictures pages, a bar of status and navigation controls,
' a file-picker panel and a settings panel. Alongside the controls it keeps Windows Mobile
' SystemState monitors for unread messages, missed calls, time, signal, battery, appointments and
' date, plus counters, brushes and text for drawing. The constructor builds the controls with
' InitializeComponent, Main runs the default form instance, and Dispose releases the component
' container.
Imports Microsoft.WindowsMobile.Status
Imports System.Drawing
Imports Microsoft.WindowsMobile.Gestures

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so handlers elsewhere in the class can attach through
    ''' Handles clauses. Each field stays Nothing until InitializeComponent assigns it in the
    ''' constructor.
    ''' </summary>
    Friend WithEvents HomePage As System.Windows.Forms.Panel
    Friend WithEvents Calender As System.Windows.Forms.PictureBox
    Friend WithEvents Pictures As System.Windows.Forms.PictureBox
    Friend WithEvents Email As System.Windows.Forms.PictureBox
    Friend WithEvents SMS As System.Windows.Forms.PictureBox
    Friend WithEvents People As System.Windows.Forms.PictureBox
    Friend WithEvents Phone As System.Windows.Forms.PictureBox
    Friend WithEvents ProgramsPage As System.Windows.Forms.Panel
    Friend WithEvents ProgList As System.Windows.Forms.ListView
    Friend WithEvents SearchPage As System.Windows.Forms.Panel
    Friend WithEvents Bing As System.Windows.Forms.PictureBox
    Friend WithEvents TitleSearch As System.Windows.Forms.PictureBox
    Friend WithEvents PhoneSearch As System.Windows.Forms.PictureBox
    Friend WithEvents Google As System.Windows.Forms.PictureBox
    Friend WithEvents OfficePage As System.Windows.Forms.Panel
    Friend WithEvents MSWord As System.Windows.Forms.PictureBox
    Friend WithEvents TitleOffice As System.Windows.Forms.PictureBox
    Friend WithEvents MSPowerPoint As System.Windows.Forms.PictureBox
    Friend WithEvents MSExcel As System.Windows.Forms.PictureBox
    Friend WithEvents Display As System.Windows.Forms.Panel
    Friend WithEvents TopBar As System.Windows.Forms.Panel
    Friend WithEvents BottomBar As System.Windows.Forms.Panel
    Friend WithEvents btstart As System.Windows.Forms.PictureBox
    Friend WithEvents btright As System.Windows.Forms.PictureBox
    Friend WithEvents btleft As System.Windows.Forms.PictureBox
    Friend WithEvents pbBatt As System.Windows.Forms.PictureBox
    Friend WithEvents pbSignalFull As System.Windows.Forms.PictureBox
    Friend WithEvents lblSignal As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents FavProgsPage As System.Windows.Forms.Panel
    Friend WithEvents Fav6 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav5 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav4 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav3 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav2 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav1 As System.Windows.Forms.PictureBox
    Friend WithEvents PEmail As System.Windows.Forms.Panel
    Friend WithEvents PSMS As System.Windows.Forms.Panel
    Friend WithEvents PPhone As System.Windows.Forms.Panel
    Friend WithEvents POwner As System.Windows.Forms.Panel
    Friend WithEvents OwnerInfo As System.Windows.Forms.PictureBox
    Friend WithEvents PAppointments As System.Windows.Forms.Panel
    Friend WithEvents Appointments As System.Windows.Forms.PictureBox
    Friend WithEvents PCalender As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Arrow As System.Windows.Forms.PictureBox
    Friend WithEvents Fav10 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav9 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav8 As System.Windows.Forms.PictureBox
    Friend WithEvents Fav7 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These come from the Windows Mobile gestures library imported above and are declared
    ''' WithEvents like the controls, so their events can be handled with Handles clauses.
    ''' </summary>
    Friend WithEvents PhysicsEngine2 As Microsoft.WindowsMobile.Gestures.PhysicsEngine
    Friend WithEvents GestureRecognizer2 As Microsoft.WindowsMobile.Gestures.GestureRecognizer
    Friend WithEvents PProgList As System.Windows.Forms.Panel
    Friend WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents PicturesPage As System.Windows.Forms.Panel
    Friend WithEvents PicturesTitle As System.Windows.Forms.PictureBox
    Friend WithEvents TitlePrograms As System.Windows.Forms.PictureBox
    Friend WithEvents OpenDialog As System.Windows.Forms.Panel
    Friend WithEvents DlgCancel As System.Windows.Forms.Button
    Friend WithEvents DlgApply As System.Windows.Forms.Button
    Friend WithEvents LBLFolder As System.Windows.Forms.Label
    Friend WithEvents LBLFile As System.Windows.Forms.Label
    Friend WithEvents DLGFile As System.Windows.Forms.ListBox
    Friend WithEvents DLGFolder As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BTNup As System.Windows.Forms.Button
    Friend WithEvents FavText2 As System.Windows.Forms.Label
    Friend WithEvents FavText3 As System.Windows.Forms.Label
    Friend WithEvents FavText4 As System.Windows.Forms.Label
    Friend WithEvents FavText5 As System.Windows.Forms.Label
    Friend WithEvents FavText8 As System.Windows.Forms.Label
    Friend WithEvents FavText7 As System.Windows.Forms.Label
    Friend WithEvents FavText9 As System.Windows.Forms.Label
    Friend WithEvents FavText10 As System.Windows.Forms.Label
    Friend WithEvents FavText6 As System.Windows.Forms.Label
    Friend WithEvents FavText1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TitleFavProgs As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Settings As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckPicReload As System.Windows.Forms.CheckBox
    Friend WithEvents CheckProgReload As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Each SystemState watches one system property and can raise its Changed event when that value
    ''' changes. These fields lack WithEvents, so handlers must be attached with AddHandler. Field
    ''' initializers run right after MyBase.New, so the monitors exist before InitializeComponent
    ''' creates the controls.
    ''' </summary>
    Public SMSstate As New SystemState(SystemProperty.MessagingSmsUnread)
    Public Callstate As New SystemState(SystemProperty.PhoneMissedCalls)
    Public mTime As New SystemState(SystemProperty.Time)
    Public signal As New SystemState(SystemProperty.PhoneSignalStrength)
    Public Battery As New SystemState(SystemProperty.PowerBatteryStrength)
    Public mAppointment As New SystemState(SystemProperty.CalendarAppointment)
    Public mToday As New SystemState(SystemProperty.Date)
    Public mEmail As New SystemState(SystemProperty.MessagingTotalEmailUnread)

    ''' <summary>
    ''' All three start at zero, the default for Integer fields.
    ''' </summary>
    Public CallCount As Integer
    Public SMSCount As Integer
    Public EmailCount As Integer

    ''' <summary>
    ''' Brushes and formats are created once with the form and shared by all drawing code, so they
    ''' are not rebuilt on each paint. Both StringFormat objects start with default alignment.
    ''' </summary>
    Public mBrushCalendar As New SolidBrush(Color.Gray)
    Public mBrushAppointment As New SolidBrush(Color.Black)
    Public mBrushOwner As New SolidBrush(Color.White)
    Public mStringFormat As New StringFormat()
    Public mStringFormatLeft As New StringFormat()
    Public CalenderText As String
    Public AppointmentText As String
    Public OwnerText As String

    ''' <summary>
    ''' All page flags start False, so no page counts as set until code assigns one.
    ''' </summary>
    Public DrawX As Single
    Public PageHome As Boolean
    Public PagePictures As Boolean
    Public PagePrograms As Boolean
    Public PageFavProgs As Boolean
    Public PageOffice As Boolean
    Public PageSearch As Boolean
    ''' <summary>
    ''' Declared with no size, so the array is Nothing until assigned. Indexing it or reading its
    ''' Length before then throws NullReferenceException.
    ''' </summary>
    Public PictureText() As String

    Public ProgString() As String
    ''' <summary>
    ''' An upper bound of 19 gives twenty slots, indices 0 to 19, twice the number of Fav picture
    ''' boxes.
    ''' </summary>
    Public FavItemProg(19) As String
    ''' <summary>
    ''' Starts at 0, which is also a valid index into FavItemProg.
    ''' </summary>
    Public WorkingFavItem As Integer
    ''' <summary>
    ''' An upper bound of 1 gives two slots, indices 0 and 1.
    ''' </summary>
    Public MainSettings(1) As String

    ''' <summary>
    ''' These are the Win32 SHGetFileInfo flag values and are combined with Or. SHGFI_LARGEICON is
    ''' zero, so a large icon is returned whenever SHGFI_SMALLICON is not set. For example,
    ''' SHGFI_ICON Or SHGFI_SMALLICON gives &amp;H101.
    ''' </summary>
    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_SMALLICON As Integer = &H1
    Private Const SHGFI_LARGEICON As Integer = &H0

    ''' <summary>
    ''' Typed as Object, this holds a boxed Integer 0, and any arithmetic or comparison on it goes
    ''' through late binding.
    ''' </summary>
    Private nIndex As Object = 0

    ''' <summary>
    ''' Runs the My.Forms default instance, so code that refers to My.Forms.Form1 reaches the
    ''' running window, while New Form1 would make a separate, unseen form.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    ''' <summary>
    ''' MyBase.New must come first. The field initializers run right after it and before
    ''' InitializeComponent, so the control fields are still Nothing at that point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the form designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, which is the explicit Dispose path.
        ' On the finalizer path other managed objects may already be finalized and must not be
        ' touched.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call is made on both paths so the Form can release its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
