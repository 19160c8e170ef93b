Imports System.Reflection
Imports WP7V2
Imports Rs1 = WP7V2.My.Resources.Rs1

Public Class PagesTests

    <Fact>
    Public Sub Programs_page_lists_the_start_menu_and_starts_the_choice()
        Run(Sub(form)
                Tap(form.Arrow)
                Assert.True(form.PagePrograms And form.ProgramsPage.Visible)
                ' Setting Selected on an item is enough to start its program. Launched waits until
                ' the log holds the expected number of lines.
                Dim items As List(Of ListViewItem) = form.ProgList.Items.Cast(Of ListViewItem).ToList()
                Assert.Equal({"Calendar", "Contacts", "Text"}, items.Select(Function(item) item.Text).OrderBy(Function(name) name))
                items.First(Function(item) item.Text = "Calendar").Selected = True
                Assert.Equal("poutlook.exe calendar", Launched(1).Last().Trim())
                ' Text.lnk itself starts tmail.exe with no argument; the list starts it with String1.
                items.First(Function(item) item.Text = "Text").Selected = True
                Assert.Equal("tmail.exe " & Rs1.String1.Replace("""", ""), Launched(2).Last().Trim())
            End Sub)
    End Sub

    <Fact>
    Public Sub Favourites_browser_adds_a_file_from_the_root_and_the_tile_starts_it()
        Run(Sub(form)
                Tap(form.Arrow)
                Tap(form.Arrow)
                Assert.True(form.PageFavProgs And form.FavProgsPage.Visible)
                Tap(form.Fav3)
                Assert.True(form.OpenDialog.Visible)
                ' The file browser opens at the root. BTNup at the root keeps "/", and the folder
                ' list shows the root's subfolders, compared as ordinally sorted names.
                Assert.Equal("/", form.LBLFolder.Text)
                Tap(form.BTNup)
                Assert.Equal("/", form.LBLFolder.Text)
                Assert.Equal(Directory.GetDirectories("/").Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d), Names(form.DLGFolder))

                ' The test walks down from the root by selecting one path segment at a time. For
                ' example, a folder such as /tmp/wp7v2-x is reached by selecting "tmp" and then
                ' "wp7v2-x", after which the label shows the whole path.
                For Each folderName As String In Folder.Trim("/"c).Split("/"c)
                    form.DLGFolder.SelectedItem = folderName
                Next
                Assert.Equal(Folder, form.LBLFolder.Text)
                ' The test folder holds the pics folder and the settings files from Run, plus sub
                ' and tool.exe from the prepare step below.
                Assert.Equal({"pics", "sub"}, Names(form.DLGFolder))
                Assert.Equal({"progsettings.txt", "settings.txt", "tool.exe"}, Names(form.DLGFile))

                ' Selecting sub lists only its own file, and BTNup returns to the test folder with
                ' the same folder list.
                form.DLGFolder.SelectedItem = "sub"
                Assert.Equal({"inner.txt"}, Names(form.DLGFile))
                Tap(form.BTNup)
                Assert.Equal(Folder, form.LBLFolder.Text)
                Assert.Equal({"pics", "sub"}, Names(form.DLGFolder))

                form.DLGFile.SelectedItem = "tool.exe"
                Tap(form.DlgApply)
                Dim expected As String() = Enumerable.Repeat("none", 20).ToArray()
                expected(4) = Folder & "\tool.exe"
                expected(5) = "tool.exe"
                Assert.Equal(expected, File.ReadAllLines("progsettings.txt"))
                Assert.False(form.OpenDialog.Visible)
                Assert.Equal("tool", form.FavText3.Text)

                Tap(form.Fav3)
                ' tool.exe is the shell script written in the prepare step: it appends "tool.exe "
                ' plus its arguments to the log, so the trimmed line is just "tool.exe".
                Assert.Equal("tool.exe", Launched(1).Last().Trim())

                ' A file straight in the root follows the root's one separator.
                Dim rootFile As String = "/" & Path.GetFileName(Folder) & ".txt"
                File.WriteAllText(rootFile, "")
                Try
                    Tap(form.Fav4)
                    form.DLGFile.SelectedItem = Path.GetFileName(rootFile)
                    Tap(form.DlgApply)
                    Assert.Equal(rootFile, File.ReadAllLines("progsettings.txt")(6))
                Finally
                    ' The root file lies outside the test folder, so it is deleted even when an
                    ' assertion fails.
                    File.Delete(rootFile)
                End Try
            End Sub,
            Sub()
                Directory.CreateDirectory(Path.Combine(Folder, "sub"))
                File.WriteAllText(Path.Combine(Folder, "sub", "inner.txt"), "")
                File.WriteAllText("tool.exe", "#!/bin/sh" & vbLf & "echo ""tool.exe $*"" >> """ & LogFile & """" & vbLf)
                ' chmod gives the script execute permission so it can run as a program. This step
                ' assumes a Unix-like system with chmod on the path.
                Process.Start("chmod", "+x tool.exe").WaitForExit()
            End Sub)
    End Sub

    <Fact>
    Public Sub Favourites_apply_without_a_file_says_so_and_cancel_keeps_the_file()
        Run(Sub(form)
                Tap(form.Arrow)
                Tap(form.Arrow)
                Tap(form.Fav2)
                Dim before As String = File.ReadAllText("progsettings.txt")
                ' AnswerMsgBox answers the box with OK and returns its text. The dialog must stay
                ' open and progsettings.txt must stay unchanged.
                Assert.Equal("File not selected", AnswerMsgBox(Sub() Tap(form.DlgApply), DialogResult.OK))
                Assert.True(form.OpenDialog.Visible)
                Assert.Equal(before, File.ReadAllText("progsettings.txt"))
                Tap(form.DlgCancel)
                Assert.False(form.OpenDialog.Visible)
                ' Cancel closes the dialog and sets WorkingFavItem back to 0, still without
                ' touching the file.
                Assert.Equal(0, form.WorkingFavItem)
                Assert.Equal(before, File.ReadAllText("progsettings.txt"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Favourites_office_shortcut_is_saved_and_opens_the_office_page()
        Run(Sub(form)
                Tap(form.Arrow)
                Tap(form.Arrow)
                Tap(form.Fav4)
                Tap(form.CheckBox1)
                Assert.True(form.CheckBox1.Checked)
                ' Checking CheckBox1 (the office choice) disables both lists, so no file needs to
                ' be chosen before applying.
                Assert.False(form.DLGFolder.Enabled Or form.DLGFile.Enabled)
                Tap(form.DlgApply)
                Dim saved As String() = File.ReadAllLines("progsettings.txt")
                Assert.Equal({"office", "office1234"}, saved.Skip(6).Take(2))
                Assert.Equal(18, saved.Count(Function(line) line = "none"))
                Assert.Equal("MSOffice", form.FavText4.Text)
                Tap(form.Fav4)
                Assert.True(form.PageOffice And form.OfficePage.Visible)
                Assert.False(form.PageFavProgs Or form.FavProgsPage.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Remove_item_empties_only_that_tiles_two_slots()
        Run(Sub(form)
                Dim favourites As String() = File.ReadAllLines("progsettings.txt")
                ' ContextMenu.SourceControl cannot be set from outside and is normally filled in
                ' when the menu is shown. Writing the private src_control field makes MenuItem3
                ' act as if the menu was opened on Fav2.
                GetType(ContextMenu).GetField("src_control", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form.EditMenu, form.Fav2)
                form.MenuItem3.PerformClick()
                favourites(2) = "none"
                favourites(3) = "none"
                Assert.Equal(favourites, File.ReadAllLines("progsettings.txt"))
                Assert.Equal("", form.FavText2.Text)
                Assert.Equal(Colour(Rs1.PlusQVGA), Colour(form.Fav2.Image))
                Assert.Equal("MSOffice", form.FavText1.Text)
            End Sub,
            Sub()
                File.WriteAllText("tool.exe", "")
                ' Three pairs (office, tool.exe) plus sixteen "none" lines make the twenty lines
                ' of ten favourites.
                File.WriteAllLines("progsettings.txt", {"office", "office1234", Folder & "\tool.exe", "tool.exe"}.Concat(Enumerable.Repeat("none", 16)))
            End Sub)
    End Sub

    <Fact>
    Public Sub Office_page_starts_word_excel_and_powerpoint_and_the_arrow_returns_to_favourites()
        Run(Sub(form)
                Tap(form.Arrow)
                Tap(form.Arrow)
                Tap(form.Fav1)
                Tap(form.MSWord)
                Tap(form.MSExcel)
                Tap(form.MSPowerPoint)
                ' The launches are sorted before the comparison, so their order in the log does
                ' not matter. On the office page the Arrow leads back to favourites rather than
                ' forward.
                Assert.Equal({"ppt.exe", "pword.exe", "pxl.exe"}, Launched(3).Select(Function(line) line.Trim()).OrderBy(Function(line) line))
                Tap(form.Arrow)
                Assert.True(form.PageFavProgs And form.FavProgsPage.Visible)
                Assert.False(form.PageOffice Or form.OfficePage.Visible)
            End Sub,
            Sub() File.WriteAllLines("progsettings.txt", {"office", "office1234"}.Concat(Enumerable.Repeat("none", 18))))
    End Sub

    <Fact>
    Public Sub Pictures_page_takes_only_small_pictures_and_reloads_on_each_visit()
        Run(Sub(form)
                Tap(form.Pictures)
                Assert.True(form.PagePictures And form.PicturesPage.Visible)
                ' Only small.png and CAMERA.JPG count. notes.txt is not a picture, and large.png
                ' is too big; the upper-case .JPG shows that extensions match regardless of case.
                Assert.Equal(2, form.ListView1.Items.Count)
                Tap(form.Arrow)
                WritePicture("third.bmp", Color.Green, Imaging.ImageFormat.Bmp)
                Tap(form.Pictures)
                ' The new bitmap appears on the next visit. The second settings line was set to
                ' "yes" in the prepare step so that the page reloads.
                Assert.Equal(3, form.ListView1.Items.Count)
            End Sub,
            Sub()
                File.WriteAllLines("settings.txt", {"no", "yes"})
                WritePicture("small.png", Color.Red, Imaging.ImageFormat.Png)
                WritePicture("CAMERA.JPG", Color.Blue, Imaging.ImageFormat.Jpeg)
                File.WriteAllText(Path.Combine("pics", "notes.txt"), "not a picture")
                ' New Byte(511999) holds 512000 bytes, because Visual Basic array bounds are
                ' inclusive.
                File.WriteAllBytes(Path.Combine("pics", "large.png"), New Byte(511999) {})
            End Sub)
    End Sub

    <Fact>
    Public Sub Settings_apply_writes_both_boxes_and_cancel_writes_nothing()
        Run(Sub(form)
                form.MenuItem4.PerformClick()
                Assert.True(form.Settings.Visible)
                Assert.False(form.CheckProgReload.Checked Or form.CheckPicReload.Checked)
                form.CheckProgReload.Checked = True
                Tap(form.Button1)
                Assert.False(form.Settings.Visible)
                Assert.Equal({"yes", "no"}, File.ReadAllLines("settings.txt"))

                form.MenuItem4.PerformClick()
                form.CheckPicReload.Checked = True
                ' Button2 cancels, so the checked CheckPicReload is never written.
                Tap(form.Button2)
                Assert.False(form.Settings.Visible)
                Assert.Equal({"yes", "no"}, File.ReadAllLines("settings.txt"))

                ' A new Form1 must read the saved lines back into MainSettings.
                Assert.Equal({"yes", "no"}, StartForm().MainSettings)
            End Sub)
    End Sub

    <Fact>
    Public Sub About_and_the_favourites_title_show_their_message_and_exit_asks_first()
        Run(Sub(form)
                Assert.StartsWith("Developed by:", AnswerMsgBox(Sub() form.MenuItem1.PerformClick(), DialogResult.OK))
                Tap(form.Arrow)
                Tap(form.Arrow)
                ' The favourites title shows a fixed "175 : 50" message.
                Assert.Equal("175 : 50", AnswerMsgBox(Sub() Tap(form.TitleFavProgs), DialogResult.OK))
                Assert.Equal("Exit application?", AnswerMsgBox(Sub() form.MenuItem2.PerformClick(), DialogResult.Cancel))
                ' The exit box is answered with Cancel. The pump gives a wrongly started close
                ' time to happen before the form is checked.
                Pump(200)
                Assert.True(form.Visible And Not form.IsDisposed)
            End Sub)
    End Sub

    Private Function Names(ByVal list As ListBox) As IEnumerable(Of String)
        ' The sort is ordinal, so upper-case names come before lower-case ones whatever the
        ' current culture. The expected arrays in these tests are written in that order.
        Return list.Items.Cast(Of String)().OrderBy(Function(name) name, StringComparer.Ordinal)
    End Function

End Class
