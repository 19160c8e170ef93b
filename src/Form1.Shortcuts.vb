Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' coredll.dll is the Windows CE system library. The native call expects cbFileInfo to be the
    ''' byte size of psfi, so SHFILEINFO must keep the native field layout and order.
    ''' </summary>
    Private Declare Function SHGetFileInfo Lib "coredll.dll" (ByVal pszPath As String, _
            ByVal dwFileAttributes As Integer, _
            ByRef psfi As SHFILEINFO, _
            ByVal cbFileInfo As Integer, _
            ByVal uFlags As Integer) As IntPtr

    ''' <summary>Frees an icon handle, such as the hIcon that SHGetFileInfo fills.</summary>
    Private Declare Function DestroyIcon Lib "coredll.dll" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' FavID is the even index of a slot's pair in FavItemProg, and FavID + 1 holds its file name.
    ''' Because of On Error Resume Next, a failing lookup or Process.Start is skipped without any
    ''' message.
    ''' </summary>
    Private Sub RunShortcut(ByVal FavID As Integer)
        On Error Resume Next
        ' The marker "none" means the slot is empty, so a tap starts adding an item instead of
        ' launching one.
        If FavItemProg(FavID) = "none" Then
            AddNewItemToFav()
        Else
            If FavItemProg(FavID) = "office" Then
                ' The favourites page is hidden and the office page shown before the office tiles
                ' slide in. PageOffice becomes True only after the animation has finished.
                PageFavProgs = False
                FavProgsPage.Visible = False
                OfficePage.Visible = True
                DoAnimOffice(True)
                PageOffice = True
            Else
                Dim StartInfo As New ProcessStartInfo
                With StartInfo
                    .FileName = FavItemProg(FavID)
                    .UseShellExecute = True
                End With
                ' A file name of "text.lnk", in any case, opens tmail.exe with a resource argument
                ' instead of the shortcut itself.
                If LCase(FavItemProg(FavID + 1)) = "text.lnk" Then
                    Process.Start("\windows\tmail.exe", My.Resources.Rs1.String1)
                Else
                    Process.Start(StartInfo)
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' FavItemProg holds ten pairs: a target or marker at even index i, and the file name at i + 1.
    ''' Slot N uses i = 2 * (N - 1), so Fav10 reads indices 18 and 19.
    ''' </summary>
    Private Sub BuildShortcuts()
        Dim i As Integer

        For i = 0 To 18 Step 2
            If FavItemProg(i) = "office" Then
                Select Case i
                    Case 0
                        Fav1.Image = My.Resources.Rs1.QOffice
                        FavText1.Text = "MSOffice"
                    Case 2
                        Fav2.Image = My.Resources.Rs1.QOffice
                        FavText2.Text = "MSOffice"
                    Case 4
                        Fav3.Image = My.Resources.Rs1.QOffice
                        FavText3.Text = "MSOffice"
                    Case 6
                        Fav4.Image = My.Resources.Rs1.QOffice
                        FavText4.Text = "MSOffice"
                    Case 8
                        Fav5.Image = My.Resources.Rs1.QOffice
                        FavText5.Text = "MSOffice"
                    Case 10
                        Fav6.Image = My.Resources.Rs1.QOffice
                        FavText6.Text = "MSOffice"
                    Case 12
                        Fav7.Image = My.Resources.Rs1.QOffice
                        FavText7.Text = "MSOffice"
                    Case 14
                        Fav8.Image = My.Resources.Rs1.QOffice
                        FavText8.Text = "MSOffice"
                    Case 16
                        Fav9.Image = My.Resources.Rs1.QOffice
                        FavText9.Text = "MSOffice"
                    Case 18
                        Fav10.Image = My.Resources.Rs1.QOffice
                        FavText10.Text = "MSOffice"
                End Select


            ElseIf FavItemProg(i) <> "office" And FavItemProg(i) <> "none" Then

                Dim SHFI As New SHFILEINFO
                ' With SHGFI_ICON the call fills SHFI.hIcon, and the size passed tells the native
                ' side how large the structure is.
                SHGetFileInfo(FavItemProg(i), 0, SHFI, Marshal.SizeOf(SHFI), SHGFI_ICON)
                Dim MyIcon As Icon = Icon.FromHandle(SHFI.hIcon)
                ' The icon is drawn into a bitmap of its own size so it can be shown as a
                ' PictureBox image.
                Dim bm As New Bitmap(MyIcon.Width, MyIcon.Height)
                Dim g As Graphics
                g = Graphics.FromImage(bm)
                g.DrawIcon(MyIcon, 0, 0)
                Dim TitleText As String
                ' The file name is taken to end in a four-character extension, which is cut off,
                ' so "Notes.lnk" shows as "Notes".
                TitleText = FavItemProg(i + 1).Substring(0, FavItemProg(i + 1).Length - 4)
                ' Titles over 15 characters are cut to 12 plus "..", so a 20-character name shows
                ' as 14 characters.
                If TitleText.Length > 15 Then
                    TitleText = TitleText.Substring(0, 12) & ".."
                End If
                Select Case i
                    Case 0
                        Fav1.Image = bm
                        FavText1.Text = TitleText
                    Case 2
                        Fav2.Image = bm
                        FavText2.Text = TitleText
                    Case 4
                        Fav3.Image = bm
                        FavText3.Text = TitleText
                    Case 6
                        Fav4.Image = bm
                        FavText4.Text = TitleText
                    Case 8
                        Fav5.Image = bm
                        FavText5.Text = TitleText
                    Case 10
                        Fav6.Image = bm
                        FavText6.Text = TitleText
                    Case 12
                        Fav7.Image = bm
                        FavText7.Text = TitleText
                    Case 14
                        Fav8.Image = bm
                        FavText8.Text = TitleText
                    Case 16
                        Fav9.Image = bm
                        FavText9.Text = TitleText
                    Case 18
                        Fav10.Image = bm
                        FavText10.Text = TitleText
                End Select
                TitleText = vbNullString
                g.Dispose()
                g = Nothing
                MyIcon.Dispose()
                DestroyIcon(SHFI.hIcon)
            ElseIf FavItemProg(i) = "none" Then
                Select Case i
                    Case 0
                        FavText1.Text = ""
                    Case 2
                        FavText2.Text = ""
                    Case 4
                        FavText3.Text = ""
                    Case 6
                        FavText4.Text = ""
                    Case 8
                        FavText5.Text = ""
                    Case 10
                        FavText6.Text = ""
                    Case 12
                        FavText7.Text = ""
                    Case 14
                        FavText8.Text = ""
                    Case 16
                        FavText9.Text = ""
                    Case 18
                        FavText10.Text = ""
                End Select
            End If
        Next

    End Sub

    Private Sub Fav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav1.Click
        ' WorkingFavItem is the 1-based slot number and is set before RunShortcut, which may go on
        ' to add an item to that slot.
        WorkingFavItem = 1
        RunShortcut(0)
    End Sub

    Private Sub Fav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav2.Click
        WorkingFavItem = 2
        RunShortcut(2)
    End Sub

    Private Sub Fav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav3.Click
        WorkingFavItem = 3
        RunShortcut(4)
    End Sub

    Private Sub Fav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav4.Click
        WorkingFavItem = 4
        RunShortcut(6)
    End Sub

    Private Sub Fav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav5.Click
        WorkingFavItem = 5
        RunShortcut(8)
    End Sub

    Private Sub Fav6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav6.Click
        WorkingFavItem = 6
        RunShortcut(10)
    End Sub

    Private Sub Fav7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav7.Click
        WorkingFavItem = 7
        RunShortcut(12)
    End Sub

    Private Sub Fav8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav8.Click
        WorkingFavItem = 8
        RunShortcut(14)
    End Sub

    Private Sub Fav9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav9.Click
        WorkingFavItem = 9
        RunShortcut(16)
    End Sub

    Private Sub Fav10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav10.Click
        WorkingFavItem = 10
        RunShortcut(18)
    End Sub

    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        If CheckBox1.Checked = True Then
            DLGFolder.Enabled = False
            DLGFile.Enabled = False
        Else
            DLGFolder.Enabled = True
            DLGFile.Enabled = True
        End If
    End Sub

    Private Sub TitleFavProgs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleFavProgs.Click
        MsgBox(TitleFavProgs.Width & " : " & TitleFavProgs.Height)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Settings.Left = 0
        Settings.Top = 0
        Settings.Width = Me.Width
        Settings.Height = Me.Height
        ' Any stored value other than "no" checks the box, including a line missing from the file.
        If MainSettings(0) = "no" Then
            CheckProgReload.CheckState = CheckState.Unchecked
        Else
            CheckProgReload.CheckState = CheckState.Checked
        End If
        If MainSettings(1) = "no" Then
            CheckPicReload.CheckState = CheckState.Unchecked
        Else
            CheckPicReload.CheckState = CheckState.Checked
        End If
        ' The panel is brought to the front before it is shown, so it covers the tiles once it is
        ' visible.
        Settings.BringToFront()
        Settings.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Settings.visible = False
    End Sub
    Private Sub LoadSettings()
        ' CodeBase is cut after its last backslash, leaving the folder of the executable, where
        ' settings.txt lives.
        Dim workingpath As String = Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase
        workingpath = workingpath.Substring(0, workingpath.LastIndexOf("\") + 1)
        Dim SettingsIO As System.IO.StreamReader = System.IO.File.OpenText(workingpath & "settings.txt")
        Dim x As Integer

        ' Line one is the program reload option and line two the picture reload option.
        ' MainSettings must already hold at least two slots.
        For x = 0 To 1
            MainSettings(x) = SettingsIO.ReadLine()
        Next x
        SettingsIO.Close()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The same order is written back as in LoadSettings: index 0 is the program reload option
        ' and index 1 the picture reload option, each stored as "yes" or "no".
        If CheckProgReload.CheckState = CheckState.Checked Then
            MainSettings(0) = "yes"
        Else
            MainSettings(0) = "no"
        End If
        If CheckPicReload.CheckState = CheckState.Checked Then
            MainSettings(1) = "yes"
        Else
            MainSettings(1) = "no"
        End If
        Dim workingpath As String = Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase
        workingpath = workingpath.Substring(0, workingpath.LastIndexOf("\") + 1)
        ' The old file is removed and a new one created, so it always holds exactly the two
        ' current lines.
        System.IO.File.Delete(workingpath & "settings.txt")
        Dim SettingsIO As System.IO.StreamWriter = System.IO.File.CreateText(workingpath & "settings.txt")
        Dim x As Integer
        For x = 0 To 1
            SettingsIO.WriteLine(MainSettings(x))
        Next
        SettingsIO.Close()
        Settings.visible = False
    End Sub

    Private Sub MSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSWord.Click
        RunProg("\windows\pword.exe", "")
    End Sub

    Private Sub MSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSExcel.Click
        RunProg("\windows\pxl.exe", "")
    End Sub

    Private Sub MSPowerPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSPowerPoint.Click
        RunProg("\windows\ppt.exe", "")
    End Sub

    Private Sub Bing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bing.Click
        RunProg("\windows\iexplore.exe", "www.bing.com")
    End Sub

    Private Sub Google_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Google.Click
        RunProg("\windows\iexplore.exe", "www.google.com")
    End Sub

    Private Sub PhoneSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneSearch.Click
        RunProg("\windows\shfind.exe", "")
    End Sub
    ''' <summary>
    ''' Positions and speeds are given for a 240-pixel-wide form and are doubled on wider forms.
    ''' Each loop moves the control by Speed and repaints the parent every step until the control is
    ''' past its mark, so Speed must be positive. The stop is "at or past", so a control can end up
    ''' to Speed - 1 pixels beyond OriginalLeftPosition. For example, from -100 with target 18 and
    ''' step 15, it stops at 20.
    ''' </summary>
    Private Sub GoLeft(ByVal CTRL As Control, ByVal Showing As Boolean, ByVal OriginalLeftPosition As Integer, ByVal Speed As Integer)
        If Me.Width > 240 Then
            OriginalLeftPosition = OriginalLeftPosition * 2
            Speed = Speed * 2
        End If
        If Showing = False Then
            ' When hiding, the control slides left until its right edge is off the screen.
            Do Until CTRL.Right < 0
                CTRL.Left = (CTRL.Left - Speed)
                CTRL.Parent.Refresh()
            Loop
        Else
            ' When showing, the control slides back right until it reaches its left position.
            Do Until CTRL.Left >= OriginalLeftPosition
                CTRL.Left = (CTRL.Left + Speed)
                CTRL.Parent.Refresh()

            Loop
        End If

    End Sub

    Private Sub GoRight(ByVal CTRL As Control, ByVal Showing As Boolean, ByVal OriginalLeftPosition As Integer, ByVal Speed As Integer)
        If Me.Width > 240 Then
            OriginalLeftPosition = OriginalLeftPosition * 2
            Speed = Speed * 2
        End If
        If Showing = False Then
            ' When hiding, the control slides right until it passes the parent's right edge. When
            ' showing, it slides left to its target.
            Do Until CTRL.Left > CTRL.Parent.Width
                CTRL.Left = (CTRL.Left + Speed)
                CTRL.Parent.Refresh()


            Loop
        Else
            Do Until CTRL.Left <= OriginalLeftPosition
                CTRL.Left = (CTRL.Left - Speed)
                CTRL.Parent.Refresh()

            Loop
        End If

    End Sub

    Private Sub GoDown(ByVal CTRL As Control, ByVal Showing As Boolean, ByVal OriginalTopPosition As Integer, ByVal Speed As Integer)
        If Me.Width > 240 Then
            OriginalTopPosition = OriginalTopPosition * 2
            Speed = Speed * 2
        End If
        If Showing = False Then
            ' When hiding, the control slides down past the parent's bottom edge. When showing, it
            ' slides up to its target top.
            Do Until CTRL.Top > CTRL.Parent.Height
                CTRL.Top = CTRL.Top + Speed
                CTRL.Parent.Refresh()

            Loop
        Else
            Do Until CTRL.Top <= OriginalTopPosition
                CTRL.Top = CTRL.Top - Speed
                CTRL.Parent.Refresh()

            Loop
        End If

    End Sub


    Private Sub GoUp(ByVal CTRL As Control, ByVal Showing As Boolean, ByVal OriginalTopPosition As Integer, ByVal Speed As Integer)
        If Me.Width > 240 Then
            OriginalTopPosition = OriginalTopPosition * 2
            Speed = Speed * 2
        End If
        If Showing = False Then
            ' When hiding, the control slides up until its bottom is above 0. When showing, it
            ' slides down to its target top.
            Do Until CTRL.Bottom < 0
                CTRL.Top = (CTRL.Top - Speed)
                CTRL.Parent.Refresh()

            Loop
        Else
            Do Until CTRL.Top >= OriginalTopPosition
                CTRL.Top = (CTRL.Top + Speed)
                CTRL.Parent.Refresh()

            Loop
        End If

    End Sub

    ''' <summary>
    ''' Each call blocks until its tile has finished moving, so tiles move one after another in the
    ''' order listed. Hiding mirrors the showing order for each pair.
    ''' </summary>
    Private Sub DoAnimHome(ByVal Showing As Boolean, ByVal Explode As Boolean)
        If Explode = False Then
            If Showing = True Then
                GoLeft(People, Showing, 100, 20)
                GoLeft(PPhone, Showing, 2, 20)
            Else
                GoLeft(PPhone, Showing, 2, 20)
                GoLeft(People, Showing, 100, 20)
            End If

            If Showing = True Then
                GoLeft(PEmail, Showing, 99, 20)
                GoLeft(PSMS, Showing, 2, 20)
            Else
                GoLeft(PSMS, Showing, 2, 20)
                GoLeft(PEmail, Showing, 99, 20)
            End If
            GoLeft(Pictures, Showing, 3, 20)
            GoLeft(PCalender, Showing, 2, 20)
            GoLeft(PAppointments, Showing, 2, 20)
            GoLeft(POwner, Showing, 2, 20)
        Else
            ' The Explode variant sends the phone, people, SMS and email tiles out in four
            ' different directions.
            GoLeft(Phone, Showing, 1, 10)
            GoUp(People, Showing, 20, 10)
            GoUp(SMS, Showing, 0, 10)
            GoRight(Email, Showing, 1, 10)
            GoLeft(Pictures, Showing, 3, 20)
            GoLeft(Calender, Showing, 1, 20)
            GoLeft(Appointments, Showing, 1, 20)
            GoLeft(OwnerInfo, Showing, 1, 20)
        End If


    End Sub
    Private Sub DoAnimPrograms(ByVal Showing As Boolean)
        GoUp(TitlePrograms, Showing, 5, 2)
    End Sub
    Private Sub DoAnimShortcuts(ByVal Showing As Boolean)
        GoUp(TitleFavProgs, Showing, 25, 2)
        GoLeft(Fav1, Showing, 18, 15)
        GoRight(Fav2, Showing, 115, 15)
        GoLeft(Fav3, Showing, 18, 15)
        GoRight(Fav4, Showing, 115, 15)
        GoLeft(Fav5, Showing, 18, 15)
        GoRight(Fav6, Showing, 115, 15)
        GoLeft(Fav7, Showing, 18, 15)
        GoRight(Fav8, Showing, 115, 15)
        GoLeft(Fav9, Showing, 18, 15)
        GoRight(Fav10, Showing, 115, 15)
    End Sub

    Private Sub DoAnimOffice(ByVal Showing As Boolean)
        GoUp(TitleOffice, Showing, 24, 5)
        GoLeft(MSWord, Showing, 35, 10)
        GoRight(MSExcel, Showing, 35, 10)
        GoDown(MSPowerPoint, Showing, 195, 5)
    End Sub

    Private Sub DoAnimSearch(ByVal Showing As Boolean)
        ' Hiding runs the tiles in the reverse order of showing, so the last tile shown is the
        ' first to leave.
        If Showing = True Then
            GoUp(TitleSearch, Showing, 22, 5)
            GoDown(Bing, Showing, 89, 10)
            GoDown(Google, Showing, 145, 10)
            GoDown(PhoneSearch, Showing, 201, 10)
        Else
            GoUp(TitleSearch, Showing, 22, 5)
            GoDown(PhoneSearch, Showing, 201, 10)
            GoDown(Google, Showing, 145, 10)
            GoDown(Bing, Showing, 89, 10)
        End If

    End Sub


    Private Sub DoAnimPictures(ByVal Showing As Boolean)
        GoUp(PicturesTitle, Showing, 3, 2)

    End Sub

    ''' <summary>
    ''' The image is fitted into a MaxHeightOrWidth square with its aspect ratio kept and centred,
    ''' and the rest is filled with BorderColor. For example, 400x200 with a maximum of 100 gives
    ''' 100x50, drawn at (0, 25).
    ''' </summary>
    Private Function ResizeImage(ByVal Original As Image, ByVal MaxHeightOrWidth As Integer, ByVal BorderColor As Color) As Image
        'set up variables
        Dim Height As Integer
        Dim Width As Integer
        Dim ImageBox As Bitmap
        Dim G As Graphics
        Dim DestinationRectangle As Rectangle
        Dim OriginalRectangle As Rectangle
        Dim Units As GraphicsUnit
        If Original.Height > Original.Width Then
            'height is larger
            Height = MaxHeightOrWidth
            Width = Original.Width / (Original.Height / Height)
        ElseIf Original.Width > Original.Height Then
            'width is larger
            Width = MaxHeightOrWidth
            Height = Original.Height / (Original.Width / Width)
        Else
            'square picture
            Width = MaxHeightOrWidth
            Height = MaxHeightOrWidth
        End If
        'create new resized bitmap
        ImageBox = New Bitmap(MaxHeightOrWidth, MaxHeightOrWidth)
        G = Graphics.FromImage(ImageBox)
        'clear image and draw the background color behind it to supply a border
        G.Clear(BorderColor)
        'set destination and origional rectangle
        DestinationRectangle = New Rectangle((ImageBox.Width - Width) / 2, (ImageBox.Height - Height) / 2, Width, Height)
        OriginalRectangle = New Rectangle(0, 0, Original.Width, Original.Height)
        Units = GraphicsUnit.Pixel
        'draw image
        G.DrawImage(Original, DestinationRectangle, OriginalRectangle, Units)
        G.Dispose()
        'return the resized image
        Return ImageBox
    End Function

    ''' <summary>
    ''' The field order and the fixed lengths of 260 and 80 characters must match the native
    ''' structure that SHGetFileInfo fills.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Charset:=CharSet.Ansi)> _
    Private Structure SHFILEINFO
        Public hIcon As IntPtr ' : icon  
        Public iIcon As Integer ' : icoIndex
        Public dwAttributes As Integer ' : SFGAO_ flags  
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public szTypeName As String
    End Structure
End Class
