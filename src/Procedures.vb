' Lays out and skins the controls of Form1 and launches external programs. ArrangePages places
' every page in the band between TopBar and BottomBar using the form's current height, so it has
' to run after those heights are final. LoadPictures picks one of two image sets from resources by
' a flag, then resets the ten favourite slots to a plus icon and raises Arrow above everything.
' SetBackColor blackens the same ten slots, and RunProg starts a process and shows a message box
' if launching fails.
Imports System.IO
Imports Microsoft.WindowsMobile.Status

Module Procedures
    Public Sub ArrangePages()
        'Arrange sizes and positions of pages and controls
        With Form1
            .TopBar.Top = 0
            .TopBar.Left = 0
            ' Pins the bar to the bottom edge; for example, a form 320 high with a bar 26 high
            ' gives Top = 294.
            .BottomBar.Top = .Height - .BottomBar.Height
            .BottomBar.Left = 0

            ' HomePage and FavProgsPage start at the very top, overlapping TopBar, and their
            ' heights are left unchanged here.
            .HomePage.Left = 0
            .HomePage.Top = 0

            .Display.Top = .TopBar.Height
            ' The band between the bars; with bars of 26 on a 320 form this is 268. The other
            ' pages below reuse the same formula.
            .Display.Height = .Height - .TopBar.Height - .BottomBar.Height

            .PicturesPage.Left = 0
            .PicturesPage.Top = .TopBar.Height
            .PicturesPage.Height = .Height - .TopBar.Height - .BottomBar.Height

            .ProgramsPage.Left = 0
            .ProgramsPage.Top = .TopBar.Height
            .ProgramsPage.Height = .Height - .TopBar.Height - .BottomBar.Height

            ' Must come after the Display height is set, since it reads it; this stretches
            ' PProgList from its own Top down to Display.Height, so a Top of 40 gives 228 with the
            ' numbers above.
            .PProgList.Height = .Display.Height - .PProgList.Top

            ' Chained the same way, so it depends on PProgList being sized first.
            .ProgList.Height = .PProgList.Height - .ProgList.Top

            .FavProgsPage.Left = 0
            .FavProgsPage.Top = 0

            .OfficePage.Left = 0
            .OfficePage.Top = .TopBar.Height
            .OfficePage.Height = .Height - .TopBar.Height - .BottomBar.Height

            .SearchPage.Left = 0
            .SearchPage.Top = .TopBar.Height
            .SearchPage.Height = .Height - .TopBar.Height - .BottomBar.Height

            ' Leaves room for the title image plus a fixed 20 pixel margin below the list.
            .ListView1.Height = .PicturesPage.Height - .PicturesTitle.Height - 20
            'Since there's scroll bar here.
            .ListView1.Width = .Width + 20

            .OpenDialog.Left = 0
            .OpenDialog.Top = .TopBar.Height
            .OpenDialog.Height = .Height - .TopBar.Height - .BottomBar.Height
        End With

    End Sub

    Public Sub LoadPictures(ByVal QVGA As Boolean)
        ' Change Pictures if VGA recognized
        With Form1
            ' True selects the Q-prefixed resources and False the V-prefixed ones; both branches
            ' set the same controls, so a control added to one needs a match in the other.
            If QVGA = True Then
                'Buttons:Start
                .Phone.Image = My.Resources.Rs1.QPhone
                .People.Image = My.Resources.Rs1.QPeople
                .SMS.Image = My.Resources.Rs1.QSMS
                .Email.Image = My.Resources.Rs1.QEmail
                .Pictures.Image = My.Resources.Rs1.QPictures
                .btleft.Image = My.Resources.Rs1.Qbtleft
                .btstart.Image = My.Resources.Rs1.Qbtstart
                .btright.Image = My.Resources.Rs1.Qbtright
                'Pictures:big
                .Calender.Image = My.Resources.Rs1.QCalendar
                .Appointments.Image = My.Resources.Rs1.QAppointment
                .OwnerInfo.Image = My.Resources.Rs1.QOwner
                .PicturesTitle.Image = My.Resources.Rs1.QTitlePictures
                .TitlePrograms.Image = My.Resources.Rs1.QTitlePrograms
                .TitleFavProgs.Image = My.Resources.Rs1.QTitleShortcut
                .Arrow.Image = My.Resources.Rs1.QArrow
                'BottomBar:Office
                .TitleOffice.Image = My.Resources.Rs1.QTitleOffice
                .MSWord.Image = My.Resources.Rs1.QmsWord
                .MSExcel.Image = My.Resources.Rs1.QmsExcel
                .MSPowerPoint.Image = My.Resources.Rs1.QmsPPT
                'Bottombar:search
                .TitleSearch.Image = My.Resources.Rs1.QTitleSearch
                .Bing.Image = My.Resources.Rs1.QBing
                .Google.Image = My.Resources.Rs1.QGoogle
                .PhoneSearch.Image = My.Resources.Rs1.QPhoneSearch
            Else
                'Buttons:Start
                .Phone.Image = My.Resources.Rs1.VPhone
                .People.Image = My.Resources.Rs1.VPeople
                .SMS.Image = My.Resources.Rs1.VSMS
                .Email.Image = My.Resources.Rs1.VEmail
                .Pictures.Image = My.Resources.Rs1.VPictures
                .btleft.Image = My.Resources.Rs1.Vbtleft
                .btstart.Image = My.Resources.Rs1.Vbtstart
                .btright.Image = My.Resources.Rs1.Vbtright
                'Pictures:big
                .Calender.Image = My.Resources.Rs1.VCalendar
                .Appointments.Image = My.Resources.Rs1.VAppointment
                .OwnerInfo.Image = My.Resources.Rs1.VOwner
                .PicturesTitle.Image = My.Resources.Rs1.VTitlePictures
                .TitlePrograms.Image = My.Resources.Rs1.VTitlePrograms
                .TitleFavProgs.Image = My.Resources.Rs1.VTitleShortcut
                .Arrow.Image = My.Resources.Rs1.VArrow
                'BottomBar:Office
                .TitleOffice.Image = My.Resources.Rs1.VTitleOffice
                .MSWord.Image = My.Resources.Rs1.VmsWord
                .MSExcel.Image = My.Resources.Rs1.VmsExcel
                .MSPowerPoint.Image = My.Resources.Rs1.VmsPPT
                'Bottombar:search
                .TitleSearch.Image = My.Resources.Rs1.VTitleSearch
                .Bing.Image = My.Resources.Rs1.VBing
                .Google.Image = My.Resources.Rs1.VGoogle
                .PhoneSearch.Image = My.Resources.Rs1.VPhoneSearch
            End If
            'Set "+" icon
            .Fav1.Image = My.Resources.Rs1.PlusQVGA
            .Fav2.Image = My.Resources.Rs1.PlusQVGA
            .Fav3.Image = My.Resources.Rs1.PlusQVGA
            .Fav4.Image = My.Resources.Rs1.PlusQVGA
            .Fav5.Image = My.Resources.Rs1.PlusQVGA
            .Fav6.Image = My.Resources.Rs1.PlusQVGA
            .Fav7.Image = My.Resources.Rs1.PlusQVGA
            .Fav8.Image = My.Resources.Rs1.PlusQVGA
            .Fav9.Image = My.Resources.Rs1.PlusQVGA
            .Fav10.Image = My.Resources.Rs1.PlusQVGA
            'Bring Arrow to FRont
            .Arrow.Parent = Form1
            .Arrow.BringToFront()
        End With
    End Sub

    Sub RunProg(ByVal ProgName As String, ByVal progarg As String)
        'This subroutine works as run program, take in two strings, 
        'first string is the executable file path, 
        'second string is the argument.
        'on error jump to L0 to report a problem running programs
        On Error GoTo L0
        'create informtion to pass into run
        Dim info As New ProcessStartInfo
        info.FileName = ProgName
        info.Arguments = progarg
        'create process, pass in informaion
        Dim p As New Process
        p.StartInfo = info
        ' Start returns once the process is launched and does not wait for it to finish.
        p.Start()
        ' Leaves before the handler so a successful launch shows no message.
        Exit Sub
L0:
        'msg if problem met.
        MsgBox("Could not Launch Application")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sets all ten favourite slots to black; only colour changes, and the images stay as they are.
    ''' </summary>
    Public Sub SetBackColor()
        With Form1
            .Fav1.BackColor = Color.Black
            .Fav2.BackColor = Color.Black
            .Fav3.BackColor = Color.Black
            .Fav4.BackColor = Color.Black
            .Fav5.BackColor = Color.Black
            .Fav6.BackColor = Color.Black
            .Fav7.BackColor = Color.Black
            .Fav8.BackColor = Color.Black
            .Fav9.BackColor = Color.Black
            .Fav10.BackColor = Color.Black
        End With
    End Sub

End Module
