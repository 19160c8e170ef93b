Imports WP7V2
Imports Rs1 = WP7V2.My.Resources.Rs1

''' <summary>
''' These tests cover start-up, the status display fed by the Status stub's systemstate.txt,
''' scrolling of the home page by simulated drags, and two private helpers reached through
''' reflection.
''' </summary>
Public Class StartupTests

    <Fact>
    Public Sub Start_takes_the_screen_and_reads_settings_favourites_and_pictures()
        Run(Sub(form)
                Assert.Equal(Screen.PrimaryScreen.Bounds, form.Bounds)
                Assert.Equal(240, form.Width)
                ' The tile images are compared by centre colour, and the arrow by size, because
                ' the resources may be different Image instances.
                Assert.Equal(Colour(Rs1.QPhone), Colour(form.Phone.Image))
                Assert.Equal(Rs1.QArrow.Size, form.Arrow.Image.Size)
                Assert.Equal({"yes", "no"}, form.MainSettings)
                ' Favourite pair 2/3 gives FavText2 the name without its extension, while an empty
                ' "none" pair leaves FavText1 blank.
                Assert.Equal("notes", form.FavText2.Text)
                Assert.Equal("", form.FavText1.Text)
                Assert.Equal(1, form.ListView1.Items.Count)
                Assert.Equal(3, form.ProgList.Items.Count)
                Assert.Equal(form.Height - form.BottomBar.Height, form.BottomBar.Top)
                Assert.True(form.PageHome)
            End Sub,
            Sub()
                File.WriteAllLines("settings.txt", {"yes", "no"})
                File.WriteAllText("notes.txt", "")
                Dim favourites As String() = Enumerable.Repeat("none", 20).ToArray()
                ' On Unix Path.Combine joins with "/", and the form must still find and label the
                ' file.
                favourites(2) = Path.Combine(Folder, "notes.txt")
                favourites(3) = "notes.txt"
                File.WriteAllLines("progsettings.txt", favourites)
                WritePicture("one.png", Color.Red, Imaging.ImageFormat.Png)
            End Sub)
    End Sub

    <Fact>
    Public Sub Status_changes_in_systemstate_reach_the_tiles_and_top_bar()
        Run(Sub(form)
                ' With no systemstate.txt the stub reads "" everywhere. The counts become 0,
                ' signal strength becomes 0, the battery gets the enum's first value (VeryLow),
                ' and the appointment start is DateTime.MinValue, which the form shows as no
                ' appointment.
                Assert.Equal(0, form.CallCount)
                Assert.Equal("No upcoming appointment", form.AppointmentText)
                Assert.Equal(Colour(Rs1.Qsignal_0), Colour(form.pbSignalFull.Image))
                Assert.Equal(Colour(Rs1.Qbat_verylow), Colour(form.pbBatt.Image))
                Assert.StartsWith(DateTime.Today.ToString("dddd"), form.CalenderText)
                Assert.Equal(DateTime.Now.ToShortTimeString, form.lblTime.Text)

                ' The stub's timer re-reads this file each second and raises Changed for every
                ' value that moved. WaitFor then pumps messages for up to five seconds until the
                ' form shows the new email count.
                File.WriteAllLines("systemstate.txt", {"PhoneMissedCalls=3", "MessagingSmsUnread=2", "MessagingTotalEmailUnread=7",
                    "CalendarNextAppointmentSubject=Dentist", "CalendarNextAppointmentStart=2026-12-16 09:05",
                    "CalendarNextAppointmentLocation=Town", "PhoneSignalStrength=65", "PowerBatteryStrength=Medium"})
                Assert.True(WaitFor(Function() form.EmailCount = 7))
                Assert.Equal(3, form.CallCount)
                Assert.Equal(2, form.SMSCount)
                ' A start of 09:05 is expected to show as "9:5", with hour and minute unpadded and
                ' the location in brackets.
                Assert.Equal("Dentist" & vbCrLf & "9:5 (Town)", form.AppointmentText)
                ' A signal strength of 65 maps to the third signal image, and "Medium" parses
                ' (ignoring case) to the medium battery image.
                Assert.Equal(Colour(Rs1.Qsignal_3), Colour(form.pbSignalFull.Image))
                Assert.Equal(Colour(Rs1.Qbat_medium), Colour(form.pbBatt.Image))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_drag_on_the_home_page_scrolls_it_and_it_rests_in_range()
        Run(Sub(form)
                ' lowest is the most negative Top that HomePage may reach: its bottom edge then
                ' lines up with the bottom of Display.
                Dim lowest As Integer = form.Display.Bottom - form.HomePage.Height
                ' A 40-pixel move upward in 100 ms counts as a scroll. The later waits require the
                ' page to move, settle within [lowest, -1], and stay there for 200 ms more.
                Drag(form.Phone, 80, 40)
                Assert.True(WaitFor(Function() form.HomePage.Top < 0))
                Pump(1500)
                Dim rest As Integer = form.HomePage.Top
                Assert.InRange(rest, lowest, -1)
                Pump(200)
                Assert.Equal(rest, form.HomePage.Top)

                ' A 190-pixel drag downward must bring the page back to Top = 0 and hold it there,
                ' never going above it.
                Drag(form.Calender, 10, 200)
                Assert.True(WaitFor(Function() form.HomePage.Top = 0))
                Pump(500)
                Assert.Equal(0, form.HomePage.Top)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_fast_flick_stops_at_the_last_tile_and_a_short_press_scrolls_nothing()
        Run(Sub(form)
                ' A press that moves only 3 pixels counts as a tap and must not scroll.
                Drag(form.Pictures, 30, 33)
                Pump(300)
                Assert.Equal(0, form.HomePage.Top)

                ' A 680-pixel upward drag in 10 ms is a fast flick. The page must stop exactly at
                ' lowest instead of passing it.
                Drag(form.Pictures, 80, -600, 10)
                Assert.True(WaitFor(Function() form.HomePage.Top = form.Display.Bottom - form.HomePage.Height))
            End Sub)
    End Sub

    <Fact>
    Public Sub ResizeImage_fits_the_longer_side_and_centres_on_the_border_colour()
        Run(Sub(form)
                Dim resize As Reflection.MethodInfo = GetType(Form1).GetMethod("ResizeImage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Using wide As New Bitmap(400, 200), tall As New Bitmap(50, 100)
                    Graphics.FromImage(wide).Clear(Color.Red)
                    Graphics.FromImage(tall).Clear(Color.Blue)
                    ' 400×200 scaled to a longest side of 100 is 100×50, centred in a 100×100
                    ' canvas at rows 25 to 74. So row 20 shows the border colour, row 30 shows
                    ' red, and row 80 is border again.
                    Dim fitted As Bitmap = CType(resize.Invoke(form, {wide, 100, Color.Black}), Bitmap)
                    Assert.Equal(New Size(100, 100), fitted.Size)
                    Assert.Equal(Color.Black.ToArgb, fitted.GetPixel(50, 20).ToArgb)
                    Assert.Equal(Color.Red.ToArgb, fitted.GetPixel(50, 30).ToArgb)
                    Assert.Equal(Color.Black.ToArgb, fitted.GetPixel(50, 80).ToArgb)
                    ' 50×100 scaled to 60 is 30×60, centred across columns 15 to 44. So x = 10 and
                    ' x = 50 show black, and x = 30 shows blue.
                    fitted = CType(resize.Invoke(form, {tall, 60, Color.Black}), Bitmap)
                    Assert.Equal(Color.Black.ToArgb, fitted.GetPixel(10, 30).ToArgb)
                    Assert.Equal(Color.Blue.ToArgb, fitted.GetPixel(30, 30).ToArgb)
                    Assert.Equal(Color.Black.ToArgb, fitted.GetPixel(50, 30).ToArgb)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub BuildShortcuts_labels_cut_the_extension_and_long_names_and_mark_office()
        Run(Sub(form)
                Assert.Equal("MSOffice", form.FavText1.Text)
                Assert.Equal(Colour(Rs1.QOffice), Colour(form.Fav1.Image))
                ' A 15-character name is kept whole. A 16-character name is cut to 12 characters
                ' followed by "..".
                Assert.Equal("abcdefghijklmno", form.FavText2.Text)
                Assert.Equal("abcdefghijkl..", form.FavText3.Text)
                Assert.Equal("", form.FavText4.Text)
            End Sub,
            Sub()
                File.WriteAllText("abcdefghijklmno.exe", "")
                File.WriteAllText("abcdefghijklmnop.exe", "")
                Dim favourites As String() = Enumerable.Repeat("none", 20).ToArray()
                favourites(0) = "office"
                favourites(1) = "office1234"
                favourites(2) = Path.Combine(Folder, "abcdefghijklmno.exe")
                favourites(3) = "abcdefghijklmno.exe"
                favourites(4) = Path.Combine(Folder, "abcdefghijklmnop.exe")
                favourites(5) = "abcdefghijklmnop.exe"
                File.WriteAllLines("progsettings.txt", favourites)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_tap_on_a_tile_that_flies_out_in_its_click_scrolls_nothing()
        Run(Sub(form)
                ' People's Click runs between the press and the release, as in a real tap. The
                ' cursor is placed at the press point so any check of the pointer sees no
                ' movement.
                Dim press As New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0)
                Cursor.Position = form.People.PointToScreen(press.Location)
                Raise(form.People, "OnMouseDown", press)
                Tap(form.People)
                Raise(form.People, "OnMouseUp", press)
                Pump(300)
                ' After the tile flies out in its Click, the release must not be taken as a drag,
                ' so HomePage stays at 0.
                Assert.Equal(0, form.HomePage.Top)
            End Sub)
    End Sub

    ''' <summary>A press on target at y = fromY, held for milliseconds, released at y = toY; the pointer moves with it.</summary>
    Private Sub Drag(ByVal target As Control, ByVal fromY As Integer, ByVal toY As Integer, Optional ByVal milliseconds As Integer = 100)
        ' The pointer is moved along with the events because Cursor.Position, not only the event
        ' arguments, may be read. Thread.Sleep holds the press on the UI thread without pumping
        ' messages, so nothing moves during that time.
        Cursor.Position = target.PointToScreen(New Point(20, fromY))
        Raise(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, fromY, 0))
        Threading.Thread.Sleep(milliseconds)
        Cursor.Position = target.PointToScreen(New Point(20, toY))
        Raise(target, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 20, toY, 0))
    End Sub

End Class
