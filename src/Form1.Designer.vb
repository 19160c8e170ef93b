Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.HomePage = New System.Windows.Forms.Panel
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Arrow = New System.Windows.Forms.PictureBox
        Me.POwner = New System.Windows.Forms.Panel
        Me.OwnerInfo = New System.Windows.Forms.PictureBox
        Me.PAppointments = New System.Windows.Forms.Panel
        Me.Appointments = New System.Windows.Forms.PictureBox
        Me.PCalender = New System.Windows.Forms.Panel
        Me.Calender = New System.Windows.Forms.PictureBox
        Me.PEmail = New System.Windows.Forms.Panel
        Me.Email = New System.Windows.Forms.PictureBox
        Me.PSMS = New System.Windows.Forms.Panel
        Me.SMS = New System.Windows.Forms.PictureBox
        Me.PPhone = New System.Windows.Forms.Panel
        Me.Phone = New System.Windows.Forms.PictureBox
        Me.Pictures = New System.Windows.Forms.PictureBox
        Me.People = New System.Windows.Forms.PictureBox
        Me.ProgramsPage = New System.Windows.Forms.Panel
        Me.TitlePrograms = New System.Windows.Forms.PictureBox
        Me.PProgList = New System.Windows.Forms.Panel
        Me.ProgList = New System.Windows.Forms.ListView
        Me.SearchPage = New System.Windows.Forms.Panel
        Me.Bing = New System.Windows.Forms.PictureBox
        Me.TitleSearch = New System.Windows.Forms.PictureBox
        Me.PhoneSearch = New System.Windows.Forms.PictureBox
        Me.Google = New System.Windows.Forms.PictureBox
        Me.OfficePage = New System.Windows.Forms.Panel
        Me.MSWord = New System.Windows.Forms.PictureBox
        Me.TitleOffice = New System.Windows.Forms.PictureBox
        Me.MSPowerPoint = New System.Windows.Forms.PictureBox
        Me.MSExcel = New System.Windows.Forms.PictureBox
        Me.Display = New System.Windows.Forms.Panel
        Me.TopBar = New System.Windows.Forms.Panel
        Me.pbSignalFull = New System.Windows.Forms.PictureBox
        Me.lblTime = New System.Windows.Forms.Label
        Me.pbBatt = New System.Windows.Forms.PictureBox
        Me.lblSignal = New System.Windows.Forms.Label
        Me.BottomBar = New System.Windows.Forms.Panel
        Me.btstart = New System.Windows.Forms.PictureBox
        Me.btright = New System.Windows.Forms.PictureBox
        Me.btleft = New System.Windows.Forms.PictureBox
        Me.FavProgsPage = New System.Windows.Forms.Panel
        Me.TitleFavProgs = New System.Windows.Forms.PictureBox
        Me.FavText2 = New System.Windows.Forms.Label
        Me.FavText3 = New System.Windows.Forms.Label
        Me.FavText4 = New System.Windows.Forms.Label
        Me.FavText5 = New System.Windows.Forms.Label
        Me.FavText8 = New System.Windows.Forms.Label
        Me.FavText7 = New System.Windows.Forms.Label
        Me.FavText9 = New System.Windows.Forms.Label
        Me.FavText10 = New System.Windows.Forms.Label
        Me.FavText6 = New System.Windows.Forms.Label
        Me.FavText1 = New System.Windows.Forms.Label
        Me.Fav10 = New System.Windows.Forms.PictureBox
        Me.EditMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Fav9 = New System.Windows.Forms.PictureBox
        Me.Fav8 = New System.Windows.Forms.PictureBox
        Me.Fav7 = New System.Windows.Forms.PictureBox
        Me.Fav6 = New System.Windows.Forms.PictureBox
        Me.Fav5 = New System.Windows.Forms.PictureBox
        Me.Fav4 = New System.Windows.Forms.PictureBox
        Me.Fav3 = New System.Windows.Forms.PictureBox
        Me.Fav2 = New System.Windows.Forms.PictureBox
        Me.Fav1 = New System.Windows.Forms.PictureBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.PhysicsEngine2 = New Microsoft.WindowsMobile.Gestures.PhysicsEngine
        Me.GestureRecognizer2 = New Microsoft.WindowsMobile.Gestures.GestureRecognizer
        Me.mImageList = New System.Windows.Forms.ImageList
        Me.PicturesPage = New System.Windows.Forms.Panel
        Me.PicturesTitle = New System.Windows.Forms.PictureBox
        Me.OpenDialog = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.BTNup = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DLGFile = New System.Windows.Forms.ListBox
        Me.DLGFolder = New System.Windows.Forms.ListBox
        Me.DlgCancel = New System.Windows.Forms.Button
        Me.DlgApply = New System.Windows.Forms.Button
        Me.LBLFolder = New System.Windows.Forms.Label
        Me.LBLFile = New System.Windows.Forms.Label
        Me.Settings = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckPicReload = New System.Windows.Forms.CheckBox
        Me.CheckProgReload = New System.Windows.Forms.CheckBox
        Me.HomePage.SuspendLayout()
        Me.POwner.SuspendLayout()
        Me.PAppointments.SuspendLayout()
        Me.PCalender.SuspendLayout()
        Me.PEmail.SuspendLayout()
        Me.PSMS.SuspendLayout()
        Me.PPhone.SuspendLayout()
        Me.ProgramsPage.SuspendLayout()
        Me.PProgList.SuspendLayout()
        Me.SearchPage.SuspendLayout()
        Me.OfficePage.SuspendLayout()
        Me.TopBar.SuspendLayout()
        Me.BottomBar.SuspendLayout()
        Me.FavProgsPage.SuspendLayout()
        Me.PicturesPage.SuspendLayout()
        Me.OpenDialog.SuspendLayout()
        Me.Settings.SuspendLayout()
        Me.SuspendLayout()
        '
        'HomePage
        '
        Me.HomePage.BackColor = System.Drawing.Color.Black
        Me.HomePage.ContextMenu = Me.ContextMenu1
        Me.HomePage.Controls.Add(Me.Arrow)
        Me.HomePage.Controls.Add(Me.POwner)
        Me.HomePage.Controls.Add(Me.PAppointments)
        Me.HomePage.Controls.Add(Me.PCalender)
        Me.HomePage.Controls.Add(Me.PEmail)
        Me.HomePage.Controls.Add(Me.PSMS)
        Me.HomePage.Controls.Add(Me.PPhone)
        Me.HomePage.Controls.Add(Me.Pictures)
        Me.HomePage.Controls.Add(Me.People)
        Me.HomePage.Location = New System.Drawing.Point(246, 17)
        Me.HomePage.Name = "HomePage"
        Me.HomePage.Size = New System.Drawing.Size(240, 575)
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem1)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem4)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "About"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Settings"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Exit WP7App"
        '
        'Arrow
        '
        Me.Arrow.Location = New System.Drawing.Point(197, 24)
        Me.Arrow.Name = "Arrow"
        Me.Arrow.Size = New System.Drawing.Size(40, 40)
        Me.Arrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'POwner
        '
        Me.POwner.BackColor = System.Drawing.Color.Black
        Me.POwner.Controls.Add(Me.OwnerInfo)
        Me.POwner.Location = New System.Drawing.Point(2, 475)
        Me.POwner.Name = "POwner"
        Me.POwner.Size = New System.Drawing.Size(195, 86)
        '
        'OwnerInfo
        '
        Me.OwnerInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OwnerInfo.Location = New System.Drawing.Point(1, 0)
        Me.OwnerInfo.Name = "OwnerInfo"
        Me.OwnerInfo.Size = New System.Drawing.Size(192, 85)
        '
        'PAppointments
        '
        Me.PAppointments.BackColor = System.Drawing.Color.Black
        Me.PAppointments.Controls.Add(Me.Appointments)
        Me.PAppointments.Location = New System.Drawing.Point(2, 388)
        Me.PAppointments.Name = "PAppointments"
        Me.PAppointments.Size = New System.Drawing.Size(195, 86)
        '
        'Appointments
        '
        Me.Appointments.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Appointments.Location = New System.Drawing.Point(1, 0)
        Me.Appointments.Name = "Appointments"
        Me.Appointments.Size = New System.Drawing.Size(192, 85)
        '
        'PCalender
        '
        Me.PCalender.BackColor = System.Drawing.Color.Black
        Me.PCalender.Controls.Add(Me.Calender)
        Me.PCalender.Location = New System.Drawing.Point(2, 301)
        Me.PCalender.Name = "PCalender"
        Me.PCalender.Size = New System.Drawing.Size(195, 86)
        '
        'Calender
        '
        Me.Calender.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Calender.Location = New System.Drawing.Point(1, 0)
        Me.Calender.Name = "Calender"
        Me.Calender.Size = New System.Drawing.Size(192, 85)
        '
        'PEmail
        '
        Me.PEmail.BackColor = System.Drawing.Color.Black
        Me.PEmail.Controls.Add(Me.Email)
        Me.PEmail.Location = New System.Drawing.Point(99, 117)
        Me.PEmail.Name = "PEmail"
        Me.PEmail.Size = New System.Drawing.Size(98, 98)
        '
        'Email
        '
        Me.Email.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Email.Location = New System.Drawing.Point(1, 0)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(95, 95)
        '
        'PSMS
        '
        Me.PSMS.BackColor = System.Drawing.Color.Black
        Me.PSMS.Controls.Add(Me.SMS)
        Me.PSMS.Location = New System.Drawing.Point(2, 117)
        Me.PSMS.Name = "PSMS"
        Me.PSMS.Size = New System.Drawing.Size(98, 98)
        '
        'SMS
        '
        Me.SMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SMS.Location = New System.Drawing.Point(1, 0)
        Me.SMS.Name = "SMS"
        Me.SMS.Size = New System.Drawing.Size(95, 95)
        '
        'PPhone
        '
        Me.PPhone.BackColor = System.Drawing.Color.Black
        Me.PPhone.Controls.Add(Me.Phone)
        Me.PPhone.Location = New System.Drawing.Point(2, 20)
        Me.PPhone.Name = "PPhone"
        Me.PPhone.Size = New System.Drawing.Size(98, 98)
        '
        'Phone
        '
        Me.Phone.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Phone.Location = New System.Drawing.Point(1, 0)
        Me.Phone.Name = "Phone"
        Me.Phone.Size = New System.Drawing.Size(95, 95)
        Me.Phone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Pictures
        '
        Me.Pictures.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Pictures.Location = New System.Drawing.Point(3, 214)
        Me.Pictures.Name = "Pictures"
        Me.Pictures.Size = New System.Drawing.Size(192, 85)
        '
        'People
        '
        Me.People.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.People.Location = New System.Drawing.Point(100, 20)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(95, 95)
        '
        'ProgramsPage
        '
        Me.ProgramsPage.BackColor = System.Drawing.Color.Black
        Me.ProgramsPage.ContextMenu = Me.ContextMenu1
        Me.ProgramsPage.Controls.Add(Me.TitlePrograms)
        Me.ProgramsPage.Controls.Add(Me.PProgList)
        Me.ProgramsPage.Location = New System.Drawing.Point(987, 323)
        Me.ProgramsPage.Name = "ProgramsPage"
        Me.ProgramsPage.Size = New System.Drawing.Size(240, 280)
        Me.ProgramsPage.Visible = False
        '
        'TitlePrograms
        '
        Me.TitlePrograms.Location = New System.Drawing.Point(7, 5)
        Me.TitlePrograms.Name = "TitlePrograms"
        Me.TitlePrograms.Size = New System.Drawing.Size(175, 50)
        '
        'PProgList
        '
        Me.PProgList.BackColor = System.Drawing.Color.Black
        Me.PProgList.Controls.Add(Me.ProgList)
        Me.PProgList.Location = New System.Drawing.Point(3, 61)
        Me.PProgList.Name = "PProgList"
        Me.PProgList.Size = New System.Drawing.Size(236, 216)
        '
        'ProgList
        '
        Me.ProgList.BackColor = System.Drawing.Color.Black
        Me.ProgList.ForeColor = System.Drawing.Color.White
        Me.ProgList.Location = New System.Drawing.Point(33, -23)
        Me.ProgList.Name = "ProgList"
        Me.ProgList.Size = New System.Drawing.Size(224, 239)
        Me.ProgList.TabIndex = 2
        Me.ProgList.View = System.Windows.Forms.View.Details
        '
        'SearchPage
        '
        Me.SearchPage.BackColor = System.Drawing.Color.Black
        Me.SearchPage.ContextMenu = Me.ContextMenu1
        Me.SearchPage.Controls.Add(Me.Bing)
        Me.SearchPage.Controls.Add(Me.TitleSearch)
        Me.SearchPage.Controls.Add(Me.PhoneSearch)
        Me.SearchPage.Controls.Add(Me.Google)
        Me.SearchPage.Location = New System.Drawing.Point(738, 303)
        Me.SearchPage.Name = "SearchPage"
        Me.SearchPage.Size = New System.Drawing.Size(240, 280)
        Me.SearchPage.Visible = False
        '
        'Bing
        '
        Me.Bing.Location = New System.Drawing.Point(3, 89)
        Me.Bing.Name = "Bing"
        Me.Bing.Size = New System.Drawing.Size(191, 50)
        '
        'TitleSearch
        '
        Me.TitleSearch.Location = New System.Drawing.Point(47, 22)
        Me.TitleSearch.Name = "TitleSearch"
        Me.TitleSearch.Size = New System.Drawing.Size(191, 50)
        '
        'PhoneSearch
        '
        Me.PhoneSearch.Location = New System.Drawing.Point(3, 201)
        Me.PhoneSearch.Name = "PhoneSearch"
        Me.PhoneSearch.Size = New System.Drawing.Size(191, 50)
        '
        'Google
        '
        Me.Google.Location = New System.Drawing.Point(3, 145)
        Me.Google.Name = "Google"
        Me.Google.Size = New System.Drawing.Size(191, 50)
        '
        'OfficePage
        '
        Me.OfficePage.BackColor = System.Drawing.Color.Black
        Me.OfficePage.ContextMenu = Me.ContextMenu1
        Me.OfficePage.Controls.Add(Me.MSWord)
        Me.OfficePage.Controls.Add(Me.TitleOffice)
        Me.OfficePage.Controls.Add(Me.MSPowerPoint)
        Me.OfficePage.Controls.Add(Me.MSExcel)
        Me.OfficePage.Location = New System.Drawing.Point(738, 17)
        Me.OfficePage.Name = "OfficePage"
        Me.OfficePage.Size = New System.Drawing.Size(240, 280)
        Me.OfficePage.Visible = False
        '
        'MSWord
        '
        Me.MSWord.Location = New System.Drawing.Point(35, 83)
        Me.MSWord.Name = "MSWord"
        Me.MSWord.Size = New System.Drawing.Size(191, 50)
        '
        'TitleOffice
        '
        Me.TitleOffice.Location = New System.Drawing.Point(2, 24)
        Me.TitleOffice.Name = "TitleOffice"
        Me.TitleOffice.Size = New System.Drawing.Size(191, 50)
        '
        'MSPowerPoint
        '
        Me.MSPowerPoint.Location = New System.Drawing.Point(35, 195)
        Me.MSPowerPoint.Name = "MSPowerPoint"
        Me.MSPowerPoint.Size = New System.Drawing.Size(191, 50)
        '
        'MSExcel
        '
        Me.MSExcel.Location = New System.Drawing.Point(35, 139)
        Me.MSExcel.Name = "MSExcel"
        Me.MSExcel.Size = New System.Drawing.Size(191, 50)
        '
        'Display
        '
        Me.Display.BackColor = System.Drawing.Color.Red
        Me.Display.Location = New System.Drawing.Point(0, 20)
        Me.Display.Name = "Display"
        Me.Display.Size = New System.Drawing.Size(240, 280)
        Me.Display.Visible = False
        '
        'TopBar
        '
        Me.TopBar.BackColor = System.Drawing.Color.Black
        Me.TopBar.Controls.Add(Me.pbSignalFull)
        Me.TopBar.Controls.Add(Me.lblTime)
        Me.TopBar.Controls.Add(Me.pbBatt)
        Me.TopBar.Controls.Add(Me.lblSignal)
        Me.TopBar.Location = New System.Drawing.Point(0, 0)
        Me.TopBar.Name = "TopBar"
        Me.TopBar.Size = New System.Drawing.Size(240, 20)
        '
        'pbSignalFull
        '
        Me.pbSignalFull.BackColor = System.Drawing.Color.Red
        Me.pbSignalFull.Location = New System.Drawing.Point(9, 3)
        Me.pbSignalFull.Name = "pbSignalFull"
        Me.pbSignalFull.Size = New System.Drawing.Size(18, 12)
        Me.pbSignalFull.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblTime
        '
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblTime.ForeColor = System.Drawing.Color.Silver
        Me.lblTime.Location = New System.Drawing.Point(140, 2)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(90, 12)
        Me.lblTime.Text = "Time"
        '
        'pbBatt
        '
        Me.pbBatt.BackColor = System.Drawing.Color.Red
        Me.pbBatt.Location = New System.Drawing.Point(55, 3)
        Me.pbBatt.Name = "pbBatt"
        Me.pbBatt.Size = New System.Drawing.Size(21, 10)
        Me.pbBatt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblSignal
        '
        Me.lblSignal.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblSignal.ForeColor = System.Drawing.Color.Red
        Me.lblSignal.Location = New System.Drawing.Point(28, 2)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Size = New System.Drawing.Size(21, 11)
        Me.lblSignal.Text = "(X)"
        '
        'BottomBar
        '
        Me.BottomBar.BackColor = System.Drawing.Color.Black
        Me.BottomBar.Controls.Add(Me.btstart)
        Me.BottomBar.Controls.Add(Me.btright)
        Me.BottomBar.Controls.Add(Me.btleft)
        Me.BottomBar.Location = New System.Drawing.Point(0, 300)
        Me.BottomBar.Name = "BottomBar"
        Me.BottomBar.Size = New System.Drawing.Size(240, 20)
        '
        'btstart
        '
        Me.btstart.BackColor = System.Drawing.Color.Black
        Me.btstart.Location = New System.Drawing.Point(100, 0)
        Me.btstart.Name = "btstart"
        Me.btstart.Size = New System.Drawing.Size(50, 20)
        Me.btstart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'btright
        '
        Me.btright.BackColor = System.Drawing.Color.Black
        Me.btright.Location = New System.Drawing.Point(185, 0)
        Me.btright.Name = "btright"
        Me.btright.Size = New System.Drawing.Size(50, 20)
        Me.btright.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'btleft
        '
        Me.btleft.BackColor = System.Drawing.Color.Black
        Me.btleft.Location = New System.Drawing.Point(9, 0)
        Me.btleft.Name = "btleft"
        Me.btleft.Size = New System.Drawing.Size(50, 20)
        Me.btleft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'FavProgsPage
        '
        Me.FavProgsPage.BackColor = System.Drawing.Color.Black
        Me.FavProgsPage.ContextMenu = Me.ContextMenu1
        Me.FavProgsPage.Controls.Add(Me.TitleFavProgs)
        Me.FavProgsPage.Controls.Add(Me.FavText2)
        Me.FavProgsPage.Controls.Add(Me.FavText3)
        Me.FavProgsPage.Controls.Add(Me.FavText4)
        Me.FavProgsPage.Controls.Add(Me.FavText5)
        Me.FavProgsPage.Controls.Add(Me.FavText8)
        Me.FavProgsPage.Controls.Add(Me.FavText7)
        Me.FavProgsPage.Controls.Add(Me.FavText9)
        Me.FavProgsPage.Controls.Add(Me.FavText10)
        Me.FavProgsPage.Controls.Add(Me.FavText6)
        Me.FavProgsPage.Controls.Add(Me.FavText1)
        Me.FavProgsPage.Controls.Add(Me.Fav10)
        Me.FavProgsPage.Controls.Add(Me.Fav9)
        Me.FavProgsPage.Controls.Add(Me.Fav8)
        Me.FavProgsPage.Controls.Add(Me.Fav7)
        Me.FavProgsPage.Controls.Add(Me.Fav6)
        Me.FavProgsPage.Controls.Add(Me.Fav5)
        Me.FavProgsPage.Controls.Add(Me.Fav4)
        Me.FavProgsPage.Controls.Add(Me.Fav3)
        Me.FavProgsPage.Controls.Add(Me.Fav2)
        Me.FavProgsPage.Controls.Add(Me.Fav1)
        Me.FavProgsPage.Location = New System.Drawing.Point(492, 17)
        Me.FavProgsPage.Name = "FavProgsPage"
        Me.FavProgsPage.Size = New System.Drawing.Size(240, 489)
        Me.FavProgsPage.Visible = False
        '
        'TitleFavProgs
        '
        Me.TitleFavProgs.Location = New System.Drawing.Point(7, 25)
        Me.TitleFavProgs.Name = "TitleFavProgs"
        Me.TitleFavProgs.Size = New System.Drawing.Size(175, 50)
        '
        'FavText2
        '
        Me.FavText2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText2.ForeColor = System.Drawing.Color.White
        Me.FavText2.Location = New System.Drawing.Point(109, 138)
        Me.FavText2.Name = "FavText2"
        Me.FavText2.Size = New System.Drawing.Size(87, 14)
        Me.FavText2.Text = "ProgText"
        Me.FavText2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText3
        '
        Me.FavText3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText3.ForeColor = System.Drawing.Color.White
        Me.FavText3.Location = New System.Drawing.Point(12, 220)
        Me.FavText3.Name = "FavText3"
        Me.FavText3.Size = New System.Drawing.Size(87, 14)
        Me.FavText3.Text = "ProgText"
        Me.FavText3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText4
        '
        Me.FavText4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText4.ForeColor = System.Drawing.Color.White
        Me.FavText4.Location = New System.Drawing.Point(109, 220)
        Me.FavText4.Name = "FavText4"
        Me.FavText4.Size = New System.Drawing.Size(87, 14)
        Me.FavText4.Text = "ProgText"
        Me.FavText4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText5
        '
        Me.FavText5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText5.ForeColor = System.Drawing.Color.White
        Me.FavText5.Location = New System.Drawing.Point(12, 300)
        Me.FavText5.Name = "FavText5"
        Me.FavText5.Size = New System.Drawing.Size(87, 14)
        Me.FavText5.Text = "ProgText"
        Me.FavText5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText8
        '
        Me.FavText8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText8.ForeColor = System.Drawing.Color.White
        Me.FavText8.Location = New System.Drawing.Point(109, 381)
        Me.FavText8.Name = "FavText8"
        Me.FavText8.Size = New System.Drawing.Size(87, 14)
        Me.FavText8.Text = "ProgText"
        Me.FavText8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText7
        '
        Me.FavText7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText7.ForeColor = System.Drawing.Color.White
        Me.FavText7.Location = New System.Drawing.Point(12, 381)
        Me.FavText7.Name = "FavText7"
        Me.FavText7.Size = New System.Drawing.Size(87, 14)
        Me.FavText7.Text = "ProgText"
        Me.FavText7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText9
        '
        Me.FavText9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText9.ForeColor = System.Drawing.Color.White
        Me.FavText9.Location = New System.Drawing.Point(12, 463)
        Me.FavText9.Name = "FavText9"
        Me.FavText9.Size = New System.Drawing.Size(87, 14)
        Me.FavText9.Text = "ProgText"
        Me.FavText9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText10
        '
        Me.FavText10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText10.ForeColor = System.Drawing.Color.White
        Me.FavText10.Location = New System.Drawing.Point(109, 463)
        Me.FavText10.Name = "FavText10"
        Me.FavText10.Size = New System.Drawing.Size(87, 14)
        Me.FavText10.Text = "ProgText"
        Me.FavText10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText6
        '
        Me.FavText6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText6.ForeColor = System.Drawing.Color.White
        Me.FavText6.Location = New System.Drawing.Point(109, 300)
        Me.FavText6.Name = "FavText6"
        Me.FavText6.Size = New System.Drawing.Size(87, 14)
        Me.FavText6.Text = "ProgText"
        Me.FavText6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FavText1
        '
        Me.FavText1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FavText1.ForeColor = System.Drawing.Color.White
        Me.FavText1.Location = New System.Drawing.Point(12, 138)
        Me.FavText1.Name = "FavText1"
        Me.FavText1.Size = New System.Drawing.Size(87, 14)
        Me.FavText1.Text = "ProgText"
        Me.FavText1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Fav10
        '
        Me.Fav10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav10.ContextMenu = Me.EditMenu
        Me.Fav10.Location = New System.Drawing.Point(115, 401)
        Me.Fav10.Name = "Fav10"
        Me.Fav10.Size = New System.Drawing.Size(75, 75)
        Me.Fav10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'EditMenu
        '
        Me.EditMenu.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Remove Item"
        '
        'Fav9
        '
        Me.Fav9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav9.ContextMenu = Me.EditMenu
        Me.Fav9.Location = New System.Drawing.Point(18, 401)
        Me.Fav9.Name = "Fav9"
        Me.Fav9.Size = New System.Drawing.Size(75, 75)
        Me.Fav9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav8
        '
        Me.Fav8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav8.ContextMenu = Me.EditMenu
        Me.Fav8.Location = New System.Drawing.Point(115, 320)
        Me.Fav8.Name = "Fav8"
        Me.Fav8.Size = New System.Drawing.Size(75, 75)
        Me.Fav8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav7
        '
        Me.Fav7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav7.ContextMenu = Me.EditMenu
        Me.Fav7.Location = New System.Drawing.Point(18, 320)
        Me.Fav7.Name = "Fav7"
        Me.Fav7.Size = New System.Drawing.Size(75, 75)
        Me.Fav7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav6
        '
        Me.Fav6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav6.ContextMenu = Me.EditMenu
        Me.Fav6.Location = New System.Drawing.Point(115, 239)
        Me.Fav6.Name = "Fav6"
        Me.Fav6.Size = New System.Drawing.Size(75, 75)
        Me.Fav6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav5
        '
        Me.Fav5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav5.ContextMenu = Me.EditMenu
        Me.Fav5.Location = New System.Drawing.Point(18, 239)
        Me.Fav5.Name = "Fav5"
        Me.Fav5.Size = New System.Drawing.Size(75, 75)
        Me.Fav5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav4
        '
        Me.Fav4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav4.ContextMenu = Me.EditMenu
        Me.Fav4.Location = New System.Drawing.Point(115, 158)
        Me.Fav4.Name = "Fav4"
        Me.Fav4.Size = New System.Drawing.Size(75, 75)
        Me.Fav4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav3
        '
        Me.Fav3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav3.ContextMenu = Me.EditMenu
        Me.Fav3.Location = New System.Drawing.Point(18, 158)
        Me.Fav3.Name = "Fav3"
        Me.Fav3.Size = New System.Drawing.Size(75, 75)
        Me.Fav3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav2
        '
        Me.Fav2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav2.ContextMenu = Me.EditMenu
        Me.Fav2.Location = New System.Drawing.Point(115, 77)
        Me.Fav2.Name = "Fav2"
        Me.Fav2.Size = New System.Drawing.Size(75, 75)
        Me.Fav2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Fav1
        '
        Me.Fav1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Fav1.ContextMenu = Me.EditMenu
        Me.Fav1.Location = New System.Drawing.Point(18, 77)
        Me.Fav1.Name = "Fav1"
        Me.Fav1.Size = New System.Drawing.Size(75, 75)
        Me.Fav1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ListView1.Location = New System.Drawing.Point(3, 55)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(232, 222)
        Me.ListView1.TabIndex = 16
        '
        'PhysicsEngine2
        '
        Me.PhysicsEngine2.ExtentControl = Me.HomePage
        Me.PhysicsEngine2.ViewportControl = Me.Display
        '
        'GestureRecognizer2
        '
        Me.GestureRecognizer2.TargetControl = Me.HomePage
        '
        'mImageList
        '
        Me.mImageList.ImageSize = New System.Drawing.Size(16, 16)
        '
        'PicturesPage
        '
        Me.PicturesPage.BackColor = System.Drawing.Color.Black
        Me.PicturesPage.ContextMenu = Me.ContextMenu1
        Me.PicturesPage.Controls.Add(Me.PicturesTitle)
        Me.PicturesPage.Controls.Add(Me.ListView1)
        Me.PicturesPage.Location = New System.Drawing.Point(2, 326)
        Me.PicturesPage.Name = "PicturesPage"
        Me.PicturesPage.Size = New System.Drawing.Size(240, 280)
        Me.PicturesPage.Visible = False
        '
        'PicturesTitle
        '
        Me.PicturesTitle.Location = New System.Drawing.Point(7, 3)
        Me.PicturesTitle.Name = "PicturesTitle"
        Me.PicturesTitle.Size = New System.Drawing.Size(175, 50)
        '
        'OpenDialog
        '
        Me.OpenDialog.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OpenDialog.Controls.Add(Me.CheckBox1)
        Me.OpenDialog.Controls.Add(Me.BTNup)
        Me.OpenDialog.Controls.Add(Me.Label2)
        Me.OpenDialog.Controls.Add(Me.Label1)
        Me.OpenDialog.Controls.Add(Me.DLGFile)
        Me.OpenDialog.Controls.Add(Me.DLGFolder)
        Me.OpenDialog.Controls.Add(Me.DlgCancel)
        Me.OpenDialog.Controls.Add(Me.DlgApply)
        Me.OpenDialog.Controls.Add(Me.LBLFolder)
        Me.OpenDialog.Controls.Add(Me.LBLFile)
        Me.OpenDialog.Location = New System.Drawing.Point(984, 17)
        Me.OpenDialog.Name = "OpenDialog"
        Me.OpenDialog.Size = New System.Drawing.Size(240, 280)
        Me.OpenDialog.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(4, 236)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "Microsoft Office shortcut"
        '
        'BTNup
        '
        Me.BTNup.Location = New System.Drawing.Point(165, 5)
        Me.BTNup.Name = "BTNup"
        Me.BTNup.Size = New System.Drawing.Size(72, 20)
        Me.BTNup.TabIndex = 13
        Me.BTNup.Text = "Up.."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.Text = "Select Folder"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.Text = "Select File"
        '
        'DLGFile
        '
        Me.DLGFile.Location = New System.Drawing.Point(6, 158)
        Me.DLGFile.Name = "DLGFile"
        Me.DLGFile.Size = New System.Drawing.Size(231, 72)
        Me.DLGFile.TabIndex = 8
        '
        'DLGFolder
        '
        Me.DLGFolder.Location = New System.Drawing.Point(6, 44)
        Me.DLGFolder.Name = "DLGFolder"
        Me.DLGFolder.Size = New System.Drawing.Size(231, 72)
        Me.DLGFolder.TabIndex = 7
        '
        'DlgCancel
        '
        Me.DlgCancel.Location = New System.Drawing.Point(87, 257)
        Me.DlgCancel.Name = "DlgCancel"
        Me.DlgCancel.Size = New System.Drawing.Size(72, 20)
        Me.DlgCancel.TabIndex = 6
        Me.DlgCancel.Text = "Cancel"
        '
        'DlgApply
        '
        Me.DlgApply.Location = New System.Drawing.Point(165, 257)
        Me.DlgApply.Name = "DlgApply"
        Me.DlgApply.Size = New System.Drawing.Size(72, 20)
        Me.DlgApply.TabIndex = 5
        Me.DlgApply.Text = "Apply"
        '
        'LBLFolder
        '
        Me.LBLFolder.ForeColor = System.Drawing.Color.White
        Me.LBLFolder.Location = New System.Drawing.Point(6, 28)
        Me.LBLFolder.Name = "LBLFolder"
        Me.LBLFolder.Size = New System.Drawing.Size(228, 13)
        Me.LBLFolder.Text = "Select Folder"
        '
        'LBLFile
        '
        Me.LBLFile.ForeColor = System.Drawing.Color.White
        Me.LBLFile.Location = New System.Drawing.Point(3, 141)
        Me.LBLFile.Name = "LBLFile"
        Me.LBLFile.Size = New System.Drawing.Size(230, 15)
        Me.LBLFile.Text = "No file selected"
        '
        'Settings
        '
        Me.Settings.BackColor = System.Drawing.Color.Black
        Me.Settings.Controls.Add(Me.Button2)
        Me.Settings.Controls.Add(Me.Button1)
        Me.Settings.Controls.Add(Me.CheckPicReload)
        Me.Settings.Controls.Add(Me.CheckProgReload)
        Me.Settings.Location = New System.Drawing.Point(492, 512)
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(240, 206)
        Me.Settings.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(46, 183)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 20)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(124, 183)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 20)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Apply"
        '
        'CheckPicReload
        '
        Me.CheckPicReload.ForeColor = System.Drawing.Color.White
        Me.CheckPicReload.Location = New System.Drawing.Point(18, 85)
        Me.CheckPicReload.Name = "CheckPicReload"
        Me.CheckPicReload.Size = New System.Drawing.Size(164, 20)
        Me.CheckPicReload.TabIndex = 1
        Me.CheckPicReload.Text = "Reload pictures"
        '
        'CheckProgReload
        '
        Me.CheckProgReload.ForeColor = System.Drawing.Color.White
        Me.CheckProgReload.Location = New System.Drawing.Point(18, 35)
        Me.CheckProgReload.Name = "CheckProgReload"
        Me.CheckProgReload.Size = New System.Drawing.Size(164, 20)
        Me.CheckProgReload.TabIndex = 0
        Me.CheckProgReload.Text = "Reload programs"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1233, 784)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.Settings)
        Me.Controls.Add(Me.OpenDialog)
        Me.Controls.Add(Me.PicturesPage)
        Me.Controls.Add(Me.BottomBar)
        Me.Controls.Add(Me.TopBar)
        Me.Controls.Add(Me.Display)
        Me.Controls.Add(Me.ProgramsPage)
        Me.Controls.Add(Me.SearchPage)
        Me.Controls.Add(Me.OfficePage)
        Me.Controls.Add(Me.HomePage)
        Me.Controls.Add(Me.FavProgsPage)
        Me.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.HomePage.ResumeLayout(False)
        Me.POwner.ResumeLayout(False)
        Me.PAppointments.ResumeLayout(False)
        Me.PCalender.ResumeLayout(False)
        Me.PEmail.ResumeLayout(False)
        Me.PSMS.ResumeLayout(False)
        Me.PPhone.ResumeLayout(False)
        Me.ProgramsPage.ResumeLayout(False)
        Me.PProgList.ResumeLayout(False)
        Me.SearchPage.ResumeLayout(False)
        Me.OfficePage.ResumeLayout(False)
        Me.TopBar.ResumeLayout(False)
        Me.BottomBar.ResumeLayout(False)
        Me.FavProgsPage.ResumeLayout(False)
        Me.PicturesPage.ResumeLayout(False)
        Me.OpenDialog.ResumeLayout(False)
        Me.Settings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
