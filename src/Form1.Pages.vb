Imports Microsoft.WindowsMobile
Imports Microsoft.WindowsMobile.Status

Imports System.IO
Imports System.Runtime.InteropServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Functions"

    ''' <summary>
    ''' Builds the tile text: subject, then start time, then location in brackets. Hour and minute
    ''' are not zero-padded, so a 9:05 start reads "9:5".
    ''' </summary>
    Private Sub AppointmentChanged()
        If SystemState.CalendarNextAppointmentSubject <> "" Then
            AppointmentText = SystemState.CalendarNextAppointmentSubject & vbCrLf & CStr(SystemState.CalendarNextAppointmentStart.Hour) & ":" & CStr(SystemState.CalendarNextAppointmentStart.Minute) & " (" & SystemState.CalendarNextAppointmentLocation & ")"
        Else
            AppointmentText = "No upcoming appointment"
        End If
    End Sub

    Private Sub EmailChanged()
        EmailCount = SystemState.MessagingTotalEmailUnread
        ' Repaints the tile so Email_Paint draws the new count.
        Email.Refresh()
    End Sub

#End Region

#Region "Handles"

    Private Sub Calender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calender.Click
        DoAnimHome(False, True)
        RunProg("\windows\poutlook.exe", "calendar -vm")
    End Sub

    Private Sub Phone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Phone.Click
        DoAnimHome(False, True)
        RunProg("\windows\cprog.exe", "")
    End Sub

    Private Sub People_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles People.Click
        DoAnimHome(False, True)
        RunProg("\windows\poutlook.exe", "contacts")
    End Sub

    Private Sub SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMS.Click
        DoAnimHome(False, True)
        RunProg("\windows\tmail.exe", My.Resources.Rs1.String1)
    End Sub

    Private Sub Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email.Click
        DoAnimHome(False, True)
        RunProg("\windows\tmail.exe", "")
    End Sub

    ''' <summary>
    ''' Brings back the tiles that a launch sent away; tiles already in place don't move.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        DoAnimHome(True, True)
    End Sub

    Private Sub Calender_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Calender.Paint
        e.Graphics.DrawString(CalenderText, Me.Font, mBrushCalendar, DrawX, 10, mStringFormat)
    End Sub

    Private Sub Appointments_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Appointments.Paint
        e.Graphics.DrawString(AppointmentText, Me.Font, mBrushOwner, DrawX, 15, mStringFormat)
    End Sub

    Private Sub Appointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Appointments.Click
        DoAnimHome(False, True)
        RunProg("\windows\poutlook.exe", "calendar -va")
    End Sub

    Private Sub OwnerInfo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles OwnerInfo.Paint
        e.Graphics.DrawString(OwnerText, Me.Font, mBrushCalendar, 10, 15)
    End Sub

    Private Sub Phone_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Phone.Paint
        ' The count is drawn at 65% of the tile width and 25% of its height; a 100 x 80 tile puts
        ' it at (65, 20).
        e.Graphics.DrawString(CallCount.ToString, Me.Font, mBrushOwner, CSng(Phone.Width * 0.65), CSng(Phone.Height * 0.25), mStringFormatLeft)
    End Sub

    Private Sub SMS_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SMS.Paint
        e.Graphics.DrawString(SMSCount.ToString, Me.Font, mBrushOwner, CSng(SMS.Width * 0.65), CSng(SMS.Height * 0.25), mStringFormatLeft)
    End Sub

    Private Sub Email_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Email.Paint
        e.Graphics.DrawString(EmailCount.ToString, Me.Font, mBrushOwner, CSng(Email.Width * 0.65), CSng(Email.Height * 0.25), mStringFormatLeft)
    End Sub

    Private Sub Pictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pictures.Click
        DoAnimHome(False, False)
        HomePage.Visible = False
        Me.Refresh()
        ' Guarded because EnsureVisible(0) needs at least one item in the list.
        If ListView1.Items.Count > 0 Then
            ListView1.EnsureVisible(0)
        End If
        PicturesPage.Visible = True
        DoAnimPictures(True)
        Me.Refresh()
        PageHome = False
        PagePictures = True
        ' A 240-pixel-wide form uses the Q images and any other width uses the V images. The R
        ' arrow is shown on the Pictures and FavProgs pages.
        If Me.Width = 240 Then
            Arrow.Image = My.Resources.Rs1.QArrowR
        Else
            Arrow.Image = My.Resources.Rs1.VArrowR
        End If
        HomePage.Top = 0
        If MainSettings(1) = "yes" Then
            BuildPictureList()
        End If
        Arrow.BringToFront()
    End Sub

    ''' <summary>
    ''' Fills ListView1 with 60 x 40 thumbnails from the "pics" folder next to the executable. Item
    ''' order, ImageIndex and PictureText index stay the same, because mPictureCount counts only
    ''' accepted files.
    ''' </summary>
    Private Sub BuildPictureList()

        If MainSettings(1) = "yes" Then
            ListView1.Clear()
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim mFileInfo As FileInfo
        Dim mCounter As Integer
        Dim mFileLength As Long
        Dim mExtension As String
        Dim item As ListViewItem
        Dim mPictures As String()
        Dim myimage As Image
        Dim mImageList As ImageList
        Dim mPath As String

        mPath = System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase
        ' Cuts the path after the last backslash and keeps the separator, so "\Program
        ' Files\App\App.exe" becomes "\Program Files\App\" and "pics" can be appended directly.
        mPath = mPath.Substring(0, mPath.LastIndexOf("\") + 1)

        mPictures = Directory.GetFiles(mPath & "pics")

        Dim picCount As Integer = mPictures.Length
        ListView1.View = Windows.Forms.View.LargeIcon
        Dim mPictureCount As Integer = 0
        mImageList = New ImageList
        mImageList.ImageSize = New Size(60, 40)
        ListView1.LargeImageList = mImageList
        ' Sized for every file in the folder. Entries past the last accepted picture stay Nothing.
        ReDim PictureText(0 To picCount - 1)

        For mCounter = 0 To picCount - 1

            item = New ListViewItem
            mFileInfo = New FileInfo(mPictures(mCounter))
            mFileLength = mFileInfo.Length


            ' Files of 512000 bytes or more are skipped before any bitmap is decoded.
            If mFileLength < 512000 Then
                mExtension = Path.GetExtension(mPictures(mCounter))

                ' The extension is compared in lower case, so ".JPG" is accepted as well.
                If mExtension.ToLower = ".jpg" Or mExtension.ToLower = ".bmp" Or mExtension.ToLower = ".png" Or mExtension.ToLower = ".jpeg" Then

                    myimage = New Bitmap(mPictures(mCounter))
                    mImageList.Images.Add(ResizeImage(myimage, 60, Color.Black))
                    myimage.Dispose()
                    myimage = Nothing

                    ' Uses mPictureCount, not mCounter, because skipped files add no image to the list.
                    item.ImageIndex = mPictureCount

                    ListView1.Items.Add(item)
                    PictureText(mPictureCount) = mPictures(mCounter)

                    item = Nothing
                    mPictureCount = mPictureCount + 1

                End If

            End If

        Next


        mImageList = Nothing
        mExtension = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Page cycle: Home to Programs, Programs to FavProgs, FavProgs to Programs, Pictures to Home,
    ''' and Office to FavProgs. Exactly one Page flag is expected to be True; the first True flag in
    ''' this order wins.
    ''' </summary>
    Private Sub Arrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Arrow.Click

        If PageHome Then
            DoAnimHome(False, False)
            HomePage.Visible = False
            Me.Refresh()

            If MainSettings(0) = "yes" Then
                PopulateProgramsList()
            End If

            ProgList.EnsureVisible(0)
            ProgramsPage.Visible = True
            DoAnimPrograms(True)
            Me.Refresh()

            PageHome = False
            PagePrograms = True

        ElseIf PagePictures Then

            DoAnimPictures(False)
            PicturesPage.Visible = False
            PagePictures = False
            PageHome = True

            If Me.Width = 240 Then
                Arrow.Image = My.Resources.Rs1.QArrow
            Else
                Arrow.Image = My.Resources.Rs1.VArrow

            End If

            HomePage.Visible = True

            DoAnimHome(True, False)

            ' Points scrolling at the page that is now visible.
            ReloadGesture(HomePage)

        ElseIf PagePrograms Then
            DoAnimPrograms(False)
            ProgramsPage.Visible = False
            FavProgsPage.Top = 0
            FavProgsPage.Visible = True
            DoAnimShortcuts(True)
            If Me.Width = 240 Then
                Arrow.Image = My.Resources.Rs1.QArrowR
            Else
                Arrow.Image = My.Resources.Rs1.VArrowR
            End If

            PagePrograms = False
            PageFavProgs = True
            ReloadGesture(FavProgsPage)

        ElseIf PageFavProgs Then
            DoAnimShortcuts(False)
            FavProgsPage.Visible = False
            Me.Refresh()

            If Me.Width = 240 Then
                Arrow.Image = My.Resources.Rs1.QArrow
            Else
                Arrow.Image = My.Resources.Rs1.VArrow
            End If
            If MainSettings(0) = "yes" Then
                PopulateProgramsList()
            End If
            ProgList.EnsureVisible(0)
            ProgramsPage.Visible = True
            DoAnimPrograms(True)
            PageFavProgs = False
            PagePrograms = True
        ElseIf PageOffice Then
            DoAnimOffice(False)
            OfficePage.Visible = False
            PageOffice = False
            PageFavProgs = True
            FavProgsPage.Visible = True
            ReloadGesture(FavProgsPage)

        End If

        Me.Refresh()

    End Sub

    Private Sub btright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btright.Click
        If PageSearch Then
            DoAnimSearch(False)
            SearchPage.Visible = False
            PageSearch = False
        Else
            SearchPage.Visible = True
            SearchPage.BringToFront()
            DoAnimSearch(True)
            PageSearch = True
        End If
    End Sub

    ''' <summary>
    ''' Start: back to Home from whichever page shows, leaving that page the way Arrow_Click does.
    ''' An open Search page is closed; on Home nothing else happens.
    ''' </summary>
    Private Sub btstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btstart.Click
        If PageSearch Then
            btright_Click(sender, e)
        End If
        If PageHome Then
            Exit Sub
        ElseIf PagePictures Then
            DoAnimPictures(False)
            PicturesPage.Visible = False
            PagePictures = False
        ElseIf PagePrograms Then
            DoAnimPrograms(False)
            ProgramsPage.Visible = False
            PagePrograms = False
        ElseIf PageFavProgs Then
            DoAnimShortcuts(False)
            FavProgsPage.Visible = False
            PageFavProgs = False
        ElseIf PageOffice Then
            DoAnimOffice(False)
            OfficePage.Visible = False
            PageOffice = False
        End If
        HomePage.Visible = True
        DoAnimHome(True, False)
        If Me.Width = 240 Then
            Arrow.Image = My.Resources.Rs1.QArrow
        Else
            Arrow.Image = My.Resources.Rs1.VArrow
        End If
        PageHome = True
        ReloadGesture(HomePage)
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Back: one step. Closes an open Search page; else Pictures and Programs go to Home, FavProgs
    ''' to Programs and Office to FavProgs. On Home it does nothing.
    ''' </summary>
    Private Sub btleft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btleft.Click
        If PageSearch Then
            btright_Click(sender, e)
        ElseIf PagePrograms Then
            btstart_Click(sender, e)
        ElseIf PagePictures Or PageFavProgs Or PageOffice Then
            Arrow_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The clicked tile is found by its control name in any letter case. Tile favN owns slots 2N-2
    ''' and 2N-1, so fav3 clears slots 4 and 5. "none" marks an empty slot. The file is rewritten
    ''' even when no name matches.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim lname As String
        lname = LCase(EditMenu.SourceControl.Name)

        If lname = "fav1" Then
            FavItemProg(0) = "none"
            FavItemProg(1) = "none"
            Fav1.Image = My.Resources.Rs1.PlusQVGA
            FavText1.Text = ""
        ElseIf lname = "fav2" Then
            FavItemProg(2) = "none"
            FavItemProg(3) = "none"
            Fav2.Image = My.Resources.Rs1.PlusQVGA
            FavText2.Text = ""
        ElseIf lname = "fav3" Then
            FavItemProg(4) = "none"
            FavItemProg(5) = "none"
            Fav3.Image = My.Resources.Rs1.PlusQVGA
            FavText3.Text = ""
        ElseIf lname = "fav4" Then
            FavItemProg(6) = "none"
            FavItemProg(7) = "none"
            Fav4.Image = My.Resources.Rs1.PlusQVGA
            FavText4.Text = ""
        ElseIf lname = "fav5" Then
            FavItemProg(8) = "none"
            FavItemProg(9) = "none"
            Fav5.Image = My.Resources.Rs1.PlusQVGA
            FavText5.Text = ""
        ElseIf lname = "fav6" Then
            FavItemProg(10) = "none"
            FavItemProg(11) = "none"
            Fav6.Image = My.Resources.Rs1.PlusQVGA
            FavText6.Text = ""
        ElseIf lname = "fav7" Then
            FavItemProg(12) = "none"
            FavItemProg(13) = "none"
            Fav7.Image = My.Resources.Rs1.PlusQVGA
            FavText7.Text = ""
        ElseIf lname = "fav8" Then
            FavItemProg(14) = "none"
            FavItemProg(15) = "none"
            Fav8.Image = My.Resources.Rs1.PlusQVGA
            FavText8.Text = ""
        ElseIf lname = "fav9" Then
            FavItemProg(16) = "none"
            FavItemProg(17) = "none"
            Fav9.Image = My.Resources.Rs1.PlusQVGA
            FavText9.Text = ""
        ElseIf lname = "fav10" Then
            FavItemProg(18) = "none"
            FavItemProg(19) = "none"
            Fav10.Image = My.Resources.Rs1.PlusQVGA
            FavText10.Text = ""
        End If
        WriteFavItemsToText()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If MsgBox("Exit application?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Application.Exit()
        End If
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        MsgBox("Developed by:" & vbCrLf & "Sample Developer" & vbCrLf & "Sample Town, Sample Country" & vbCrLf & "2010")
    End Sub

    Private Sub GestureRecognizer2_Scroll(ByVal sender As Object, ByVal e As Microsoft.WindowsMobile.Gestures.GestureScrollEventArgs) Handles GestureRecognizer2.Scroll
        ' Stopping first lets a new flick replace any motion still running instead of adding to
        ' it.
        PhysicsEngine2.Stop()
        PhysicsEngine2.Start(e.Angle, e.Velocity)
    End Sub

    ''' <summary>
    ''' The item index is used directly into PictureText, which relies on BuildPictureList adding
    ''' items in PictureText order. Clearing Selected raises this event again; that second pass
    ''' finds nothing selected and starts nothing.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        For mCount = 0 To ListView1.Items.Count - 1

            If ListView1.Items.Item(mCount).Selected = True Then

                Dim picDetails As New System.Diagnostics.ProcessStartInfo
                With picDetails
                    .FileName = PictureText(mCount)
                    .UseShellExecute = True
                End With

                System.Diagnostics.Process.Start(picDetails)
                ListView1.Items.Item(mCount).Selected = False
                Exit For

            End If

        Next

    End Sub

    ''' <summary>
    ''' Lists the files in the Programs folder with their shell icons. ProgString(i) holds the full
    ''' path for list item i.
    ''' </summary>
    Private Sub PopulateProgramsList()
        Cursor.Current = Cursors.WaitCursor

        Dim ImageSize As Size
        Dim myShFileInfo As New SHFILEINFO

        ' Clear also removes the columns, so a column is added again below.
        ProgList.Clear()
        ProgList.SmallImageList = mImageList
        If Me.Width = 240 Then
            ImageSize.Width = 50
            ImageSize.Height = 50
            ProgList.Columns.Add("", ProgList.Width - 20, HorizontalAlignment.Left)
        Else
            ImageSize.Width = 100
            ImageSize.Height = 100
            ProgList.Columns.Add("", ProgList.Width - 40, HorizontalAlignment.Left)
        End If
        ProgList.SmallImageList.ImageSize = ImageSize

        Dim mProgramsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Programs)
        ' Where the system names no Programs folder, the device's own Start Menu is read.
        If mProgramsPath = "" Then mProgramsPath = "\windows\Start Menu\Programs"
        Dim mDirInfo As New DirectoryInfo(mProgramsPath)
        Dim mFiles As FileInfo() = mDirInfo.GetFiles()
        ReDim ProgString(0 To mFiles.Count - 1)

        For mCount = 0 To mFiles.Count - 1

            Dim mItem As New ListViewItem

            ' Drops the last four characters, which assumes a four-character extension such as
            ' ".lnk"; a shorter name throws here.
            mItem.Text = mFiles(mCount).Name.Substring(0, mFiles(mCount).Name.Length - 4)

            SHGetFileInfo(mFiles(mCount).FullName, 0, myShFileInfo, Marshal.SizeOf(myShFileInfo), SHGFI_ICON)

            Dim iImg As Icon = Icon.FromHandle(myShFileInfo.hIcon)
            mImageList.Images.Add(iImg)

            ' nIndex is not reset in this method and images keep being appended to mImageList.
            ' Index and image position stay aligned only while nothing else changes that list.
            mItem.ImageIndex = CInt(nIndex)
            ProgList.Items.Add(mItem)

            nIndex += 1

            ProgString(mCount) = mFiles(mCount).FullName
            iImg.Dispose()
            iImg = Nothing
            ' The Icon does not own the shell's handle, so it is destroyed here.
            DestroyIcon(myShFileInfo.hIcon)
            mItem = Nothing

        Next

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Detaches the physics engine and the recognizer before attaching them to the new page.
    ''' Stopping first ends any scroll still moving the old page.
    ''' </summary>
    Private Sub ReloadGesture(ByVal Extent As Panel)
        PhysicsEngine2.Stop()
        PhysicsEngine2.ViewportControl = Nothing
        PhysicsEngine2.ExtentControl = Nothing
        GestureRecognizer2.TargetControl = Nothing
        GestureRecognizer2.TargetControl = Extent
        PhysicsEngine2.ExtentControl = Extent
        PhysicsEngine2.ViewportControl = Display
    End Sub

    Private Sub ProgList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgList.SelectedIndexChanged
        ' Any error in this handler is ignored and execution moves on to the next statement.
        On Error Resume Next
        For mCount = 0 To ProgList.Items.Count - 1
            If ProgList.Items.Item(mCount).Selected = True Then
                Dim progDetails As New System.Diagnostics.ProcessStartInfo
                With progDetails
                    .FileName = ProgString(mCount)
                    .UseShellExecute = True
                End With
                ' A shortcut whose path ends in "Text.lnk" starts tmail.exe with a resource
                ' argument instead of being shell-executed.
                If ProgString(mCount).Substring(ProgString(mCount).Length - 8) = "Text.lnk" Then
                    System.Diagnostics.Process.Start("\windows\tmail.exe", My.Resources.Rs1.String1)
                    ProgList.Items.Item(mCount).Selected = False
                    Exit Sub
                Else
                    System.Diagnostics.Process.Start(progDetails)
                    ProgList.Items.Item(mCount).Selected = False
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads exactly 20 lines into the 20 favourite slots. File.OpenText throws if progsettings.txt
    ''' is missing.
    ''' </summary>
    Private Sub LoadFavItemsFromText()
        Dim mText As String
        Dim MainPath As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase
        MainPath = MainPath.Substring(0, MainPath.LastIndexOf("\") + 1)

        mText = MainPath & "progsettings.txt"

        Dim ReadText As StreamReader = File.OpenText(mText)
        For mCounter = 0 To 19
            ' Slot 2N-2 holds favourite N's target and slot 2N-1 holds its label. Missing lines
            ' leave a slot as Nothing.
            FavItemProg(mCounter) = ReadText.ReadLine
        Next
        ReadText.Close()

    End Sub

    Private Sub WriteFavItemsToText()
        Dim mText As String
        Dim MainPath As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase
        MainPath = MainPath.Substring(0, MainPath.LastIndexOf("\") + 1)
        mText = MainPath & "progsettings.txt"
        ' The old file is deleted before the new one is created. If writing fails after this
        ' point, the saved favourites are lost.
        File.Delete(mText)
        Dim Writetext As StreamWriter = File.CreateText(mText)
        For mCounter = 0 To 19
            Writetext.WriteLine(FavItemProg(mCounter))
        Next
        Writetext.Close()

    End Sub

    ''' <summary>
    ''' Opens the file browser at the root. The lists are not cleared here; Cancel and Apply empty
    ''' them when they close the dialog.
    ''' </summary>
    Private Sub AddNewItemToFav()
        CheckBox1.Checked = False
        ' No file is chosen yet, so Apply answers "File not selected" until one is.
        LBLFile.Text = ""
        DLGFolder.Enabled = True
        DLGFile.Enabled = True

        OpenDialog.Visible = True
        OpenDialog.BringToFront()

        Dim mFolders As New DirectoryInfo("\")
        LBLFolder.Text = mFolders.FullName

        For Each mDirInfo As DirectoryInfo In mFolders.GetDirectories
            DLGFolder.Items.Add(mDirInfo.Name)
        Next
        For Each mFileInfo As FileInfo In mFolders.GetFiles
            DLGFile.Items.Add(mFileInfo.Name)
        Next
    End Sub

    Private Sub DlgCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DlgCancel.Click
        DLGFolder.Items.Clear()
        DLGFile.Items.Clear()
        LBLFolder.Text = ""
        LBLFile.Text = ""
        OpenDialog.Visible = False
        ' 0 means no favourite is being edited.
        WorkingFavItem = 0
    End Sub

    Private Sub DLGFolder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DLGFolder.SelectedIndexChanged
        Cursor.Current = Cursors.WaitCursor
        Dim dirString As String
        If LBLFolder.Text = Path.DirectorySeparatorChar Then
            ' The root, a lone separator, already ends in one, so no extra backslash is added.
            dirString = LBLFolder.Text & DLGFolder.Text
        Else
            dirString = LBLFolder.Text & "\" & DLGFolder.Text
        End If

        Dim mFolders As New DirectoryInfo(dirString)

        ' DLGFolder.Text has already been read into dirString; clearing the list before that would
        ' lose the selection.
        DLGFolder.Items.Clear()
        DLGFile.Items.Clear()
        LBLFile.Text = ""
        ' FullName gives the normalised path that later joins and BTNup build on.
        LBLFolder.Text = mFolders.FullName

        If mFolders.GetDirectories.Count > 0 Then

            For Each mDirInfo As DirectoryInfo In mFolders.GetDirectories
                DLGFolder.Items.Add(mDirInfo.Name)
            Next

        End If

        If mFolders.GetFiles.Count > 0 Then

            For Each mFileInfo As FileInfo In mFolders.GetFiles
                DLGFile.Items.Add(mFileInfo.Name)
            Next

        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DLGFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DLGFile.SelectedIndexChanged
        LBLFile.Text = DLGFile.Text
    End Sub

    ''' <summary>
    ''' WorkingFavItem 1 to 10 picks the favourite; it writes slots 2N-2 and 2N-1. Any other value
    ''' leaves the slots unchanged, but the file is still rewritten.
    ''' </summary>
    Private Sub DlgApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DlgApply.Click


        Dim loadPath As String

        If CheckBox1.Checked Then
            ' The "office" and "office1234" pair marks a favourite that opens the Office page
            ' instead of a file.
            Select Case WorkingFavItem
                Case 1
                    FavItemProg(0) = "office"
                    FavItemProg(1) = "office1234"

                Case 2
                    FavItemProg(2) = "office"
                    FavItemProg(3) = "office1234"
                Case 3
                    FavItemProg(4) = "office"
                    FavItemProg(5) = "office1234"
                Case 4
                    FavItemProg(6) = "office"
                    FavItemProg(7) = "office1234"
                Case 5
                    FavItemProg(8) = "office"
                    FavItemProg(9) = "office1234"
                Case 6
                    FavItemProg(10) = "office"
                    FavItemProg(11) = "office1234"
                Case 7
                    FavItemProg(12) = "office"
                    FavItemProg(13) = "office1234"
                Case 8
                    FavItemProg(14) = "office"
                    FavItemProg(15) = "office1234"
                Case 9
                    FavItemProg(16) = "office"
                    FavItemProg(17) = "office1234"
                Case 10
                    FavItemProg(18) = "office"
                    FavItemProg(19) = "office1234"
            End Select
            WriteFavItemsToText()
            WorkingFavItem = 0
            DLGFolder.Items.Clear()
            DLGFile.Items.Clear()
            LBLFolder.Text = ""
            LBLFile.Text = ""
            OpenDialog.Visible = False
            BuildShortcuts()
        Else
            If LBLFile.Text <> "" Then
                ' Target is folder plus file name; the bare name becomes the tile label. The root, a
                ' lone separator, already ends in one, so no extra backslash is added.
                If LBLFolder.Text = Path.DirectorySeparatorChar Then
                    loadPath = LBLFolder.Text & LBLFile.Text
                Else
                    loadPath = LBLFolder.Text & "\" & LBLFile.Text
                End If
                Select Case WorkingFavItem
                    Case 1
                        FavItemProg(0) = loadPath
                        FavItemProg(1) = LBLFile.Text
                    Case 2
                        FavItemProg(2) = loadPath
                        FavItemProg(3) = LBLFile.Text
                    Case 3
                        FavItemProg(4) = loadPath
                        FavItemProg(5) = LBLFile.Text
                    Case 4
                        FavItemProg(6) = loadPath
                        FavItemProg(7) = LBLFile.Text
                    Case 5
                        FavItemProg(8) = loadPath
                        FavItemProg(9) = LBLFile.Text
                    Case 6
                        FavItemProg(10) = loadPath
                        FavItemProg(11) = LBLFile.Text
                    Case 7
                        FavItemProg(12) = loadPath
                        FavItemProg(13) = LBLFile.Text
                    Case 8
                        FavItemProg(14) = loadPath
                        FavItemProg(15) = LBLFile.Text
                    Case 9
                        FavItemProg(16) = loadPath
                        FavItemProg(17) = LBLFile.Text
                    Case 10
                        FavItemProg(18) = loadPath
                        FavItemProg(19) = LBLFile.Text
                End Select
                WriteFavItemsToText()
                DLGFolder.Items.Clear()
                DLGFile.Items.Clear()
                LBLFolder.Text = ""
                LBLFile.Text = ""
                WorkingFavItem = 0
                OpenDialog.Visible = False
                BuildShortcuts()
            Else
                MsgBox("File not selected")
            End If
        End If
        ' Runs on every path, including "File not selected", so scrolling is always reattached to
        ' FavProgsPage.
        ReloadGesture(FavProgsPage)

    End Sub

    Private Sub BTNup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNup.Click

        ' At the root there is no parent, so Up does nothing there.
        If LBLFolder.Text <> Path.DirectorySeparatorChar Then
            Dim mFolders As New DirectoryInfo(LBLFolder.Text)

            mFolders = mFolders.Parent

            DLGFolder.Items.Clear()
            DLGFile.Items.Clear()
            LBLFile.Text = ""
            LBLFolder.Text = mFolders.FullName

            If mFolders.GetDirectories.Count > 0 Then

                For Each mDirInfo As DirectoryInfo In mFolders.GetDirectories
                    DLGFolder.Items.Add(mDirInfo.Name)
                Next

            End If

            If mFolders.GetFiles.Count > 0 Then

                For Each mFileInfo As FileInfo In mFolders.GetFiles
                    DLGFile.Items.Add(mFileInfo.Name)
                Next

            End If
        End If

    End Sub
#End Region


End Class
