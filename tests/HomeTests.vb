Imports WP7V2
Imports Rs1 = WP7V2.My.Resources.Rs1

''' <summary>
''' Each test runs through Device.Run, so it gets a fresh temporary folder and a new Form1 on the
''' shared UI thread. The prepare delegate, when one is passed, rewrites the folder's files before
''' the form starts.
''' </summary>
Public Class HomeTests

    <Fact>
    Public Sub Home_tiles_start_their_device_programs()
        Run(Sub(form)
                ' The tiles and the expected launch lines are paired by index. Launched(i + 1)
                ' waits until the log holds one more line, so the last line is the one written by
                ' this tap. The quotes in String1 are removed because the expected logged argument
                ' has none.
                Dim tiles As Control() = {form.Phone, form.People, form.SMS, form.Email, form.Calender, form.Appointments}
                Dim expected As String() = {"cprog.exe", "poutlook.exe contacts", "tmail.exe " & Rs1.String1.Replace("""", ""),
                                            "tmail.exe", "poutlook.exe calendar -vm", "poutlook.exe calendar -va"}
                For i As Integer = 0 To tiles.Length - 1
                    Tap(tiles(i))
                    Assert.Equal(expected(i), Launched(i + 1).Last().Trim())
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Tiles_sent_away_by_a_launch_are_back_in_place_once_the_form_is_active_again()
        Run(Sub(form)
                Tap(form.Phone)
                ' A launch sends the tiles off screen in different directions: Phone and OwnerInfo
                ' leave to the left, People goes above the top, and Email goes past PEmail's
                ' width.
                Assert.True(form.Phone.Right < 0 AndAlso form.People.Bottom < 0 AndAlso form.Email.Left > form.PEmail.Width AndAlso form.OwnerInfo.Right < 0)
                ' OnActivated is raised through reflection, as it would be when the form is
                ' activated again, because the test cannot give the form real focus.
                Raise(form, "OnActivated", EventArgs.Empty)
                ' These are the home resting positions, in the same order as the second array:
                ' Phone.Left, People.Top, SMS.Top, Email.Left, Pictures.Left, Calender.Left,
                ' Appointments.Left, OwnerInfo.Left.
                Assert.Equal({1, 20, 0, 1, 3, 1, 1, 1}, {form.Phone.Left, form.People.Top, form.SMS.Top, form.Email.Left,
                             form.Pictures.Left, form.Calender.Left, form.Appointments.Left, form.OwnerInfo.Left})
            End Sub)
    End Sub

    <Fact>
    Public Sub Start_returns_home_from_every_page_and_closes_search()
        ' One Arrow tap opens the programs page and a second opens favourites. Fav1 opens the
        ' office page only because OfficeInFirstFavourite put the office pair in slots 0 and 1.
        Run(Sub(form)
                Tap(form.Arrow)
                Assert.True(form.PagePrograms)
                Tap(form.btstart)
                AssertHome(form)

                Tap(form.Arrow)
                Tap(form.Arrow)
                Assert.True(form.PageFavProgs)
                Tap(form.btstart)
                AssertHome(form)

                Tap(form.Arrow)
                Tap(form.Arrow)
                Tap(form.Fav1)
                Assert.True(form.PageOffice)
                Tap(form.btstart)
                AssertHome(form)

                Tap(form.Pictures)
                Assert.True(form.PagePictures)
                Tap(form.btstart)
                AssertHome(form)

                Tap(form.btright)
                Assert.True(form.PageSearch)
                Tap(form.btstart)
                ' Start must also clear the search flag and hide SearchPage, not just show the
                ' home page.
                Assert.False(form.PageSearch Or form.SearchPage.Visible)
                AssertHome(form)
            End Sub, AddressOf OfficeInFirstFavourite)
    End Sub

    <Fact>
    Public Sub Back_takes_one_step_and_does_nothing_at_home()
        Run(Sub(form)
                ' At home there is no earlier page, so Back must leave every flag and panel as
                ' AssertHome expects.
                Tap(form.btleft)
                AssertHome(form)

                Tap(form.Pictures)
                Tap(form.btleft)
                AssertHome(form)

                Tap(form.Arrow)
                Tap(form.btleft)
                AssertHome(form)

                Tap(form.Arrow)
                Tap(form.Arrow)
                Tap(form.Fav1)
                Assert.True(form.PageOffice And form.OfficePage.Visible)
                ' Back from office goes to favourites, and from there to programs, one page per
                ' tap. The flag and the panel are checked together so they cannot drift apart.
                Tap(form.btleft)
                Assert.True(form.PageFavProgs And form.FavProgsPage.Visible)
                Assert.False(form.PageOffice Or form.OfficePage.Visible)
                Tap(form.btleft)
                Assert.True(form.PagePrograms And form.ProgramsPage.Visible)
                Assert.False(form.PageFavProgs Or form.FavProgsPage.Visible)

                ' Search opened from the programs page closes on Back and leaves the programs page
                ' as the current one.
                Tap(form.btright)
                Tap(form.btleft)
                Assert.False(form.PageSearch Or form.SearchPage.Visible)
                Assert.True(form.PagePrograms)
            End Sub, AddressOf OfficeInFirstFavourite)
    End Sub

    <Fact>
    Public Sub Search_tiles_start_the_browser_and_the_device_search()
        Run(Sub(form)
                Tap(form.btright)
                Assert.True(form.SearchPage.Visible)
                Tap(form.Bing)
                Tap(form.Google)
                Tap(form.PhoneSearch)
                ' The three log lines are sorted before the comparison, so the test does not
                ' depend on which started program writes its line first.
                Assert.Equal({"iexplore.exe www.bing.com", "iexplore.exe www.google.com", "shfind.exe"},
                             Launched(3).Select(Function(line) line.Trim()).OrderBy(Function(line) line))
            End Sub)
    End Sub

    ''' <summary>
    ''' progsettings.txt holds ten favourites as pairs of lines (path, then name), so slots 0 and 1
    ''' belong to Fav1. "office" and "office1234" are the pair the form writes for its office
    ''' shortcut.
    ''' </summary>
    Private Sub OfficeInFirstFavourite()
        Dim favourites As String() = Enumerable.Repeat("none", 20).ToArray()
        favourites(0) = "office"
        favourites(1) = "office1234"
        File.WriteAllLines("progsettings.txt", favourites)
    End Sub

    ''' <summary>
    ''' Each page's flag and its panel's visibility are checked together.
    ''' </summary>
    Private Sub AssertHome(ByVal form As Form1)
        Assert.True(form.PageHome And form.HomePage.Visible)
        Assert.False(form.PagePictures Or form.PagePrograms Or form.PageFavProgs Or form.PageOffice)
        Assert.False(form.PicturesPage.Visible Or form.ProgramsPage.Visible Or form.FavProgsPage.Visible Or form.OfficePage.Visible)
        ' The images are compared by their centre colour, because the arrow may hold a different
        ' Image instance of the same resource.
        Assert.Equal(Colour(Rs1.QArrow), Colour(form.Arrow.Image))
        Assert.Equal({100, 2, 3}, {form.People.Left, form.PPhone.Left, form.Pictures.Left})
        ' After Start, the second gesture recognizer must be watching HomePage again.
        Assert.Same(form.HomePage, form.GestureRecognizer2.TargetControl)
    End Sub

End Class
