' Test helpers. One UI thread runs every form, as the device's single message loop does, and each
' test starts Form1 as Main does (My.Forms.Form1) from a folder of its own.
Imports System.Reflection
Imports System.Threading
Imports WP7V2

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Device

    Private ReadOnly UIReady As New ManualResetEvent(False)
    Private UI As Control
    Private Unhandled As Exception

    ''' <summary>The test's own folder: settings.txt, progsettings.txt, pics and the launch log.</summary>
    Friend Folder As String

    Friend ReadOnly Property LogFile As String
        Get
            Return Path.Combine(Folder, "launched.txt")
        End Get
    End Property

    ''' <summary>
    ''' Makes a new folder (settings "no"/"no", ten empty favourites, no pictures), lets prepare
    ''' change it, starts Form1 there and runs body on the UI thread.
    ''' </summary>
    Friend Sub Run(ByVal body As Action(Of Form1), Optional ByVal prepare As Action = Nothing)
        Folder = Path.Combine(Path.GetTempPath(), "wp7v2-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "pics"))
        File.WriteAllLines(Path.Combine(Folder, "settings.txt"), {"no", "no"})
        File.WriteAllLines(Path.Combine(Folder, "progsettings.txt"), Enumerable.Repeat("none", 20))
        Environment.SetEnvironmentVariable("WP7V2_DEVICE_LOG", LogFile)
        Directory.SetCurrentDirectory(Folder)
        If prepare IsNot Nothing Then prepare()
        OnUI(Sub() body(StartForm()))
    End Sub

    ''' <summary>Disposes any earlier Form1 and starts a new one, as Main does.</summary>
    Friend Function StartForm() As Form1
        Global.WP7V2.My.MyProject.Forms.Form1 = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim form As Form1 = Global.WP7V2.My.MyProject.Forms.Form1
        form.Show()
        Pump(100)
        Return form
    End Function

    Private Sub OnUI(ByVal body As Action)
        If UI Is Nothing Then
            Dim loopThread As New Thread(
                Sub()
                    UI = New Control()
                    UI.CreateControl()
                    AddHandler Application.ThreadException, Sub(s, e) Unhandled = e.Exception
                    UIReady.Set()
                    Application.Run()
                End Sub)
            loopThread.IsBackground = True
            loopThread.SetApartmentState(ApartmentState.STA)
            loopThread.Start()
            UIReady.WaitOne()
        End If
        Unhandled = Nothing
        Dim failure As Exception = Nothing
        UI.Invoke(Sub()
                      Try
                          body()
                      Catch ex As Exception
                          failure = ex
                      End Try
                  End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure.Message, failure)
        If Unhandled IsNot Nothing Then Throw New TargetInvocationException("in an event: " & Unhandled.Message, Unhandled)
    End Sub

    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim stopAt As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < stopAt
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Pumps messages until done is true or five seconds pass; returns done.</summary>
    Friend Function WaitFor(ByVal done As Func(Of Boolean)) As Boolean
        Dim stopAt As DateTime = DateTime.Now.AddSeconds(5)
        Do Until done()
            If DateTime.Now > stopAt Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    ''' <summary>A tap: raises the control's Click as the message loop does.</summary>
    Friend Sub Tap(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Friend Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ''' <summary>The lines that the device's stand-in programs wrote, once count of them are there.</summary>
    Friend Function Launched(ByVal count As Integer) As String()
        WaitFor(Function() File.Exists(LogFile) AndAlso File.ReadAllLines(LogFile).Length >= count)
        Return If(File.Exists(LogFile), File.ReadAllLines(LogFile), New String() {})
    End Function

    ''' <summary>Runs act, answers the MsgBox it shows with answer, and returns the box's text.</summary>
    Friend Function AnswerMsgBox(ByVal act As Action, ByVal answer As DialogResult) As String
        Dim text As String = Nothing
        Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box.GetType().Name = "MessageBoxForm" Then
                        watch.Stop()
                        text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.DialogResult = answer
                        Exit For
                    End If
                Next
            End Sub
        watch.Start()
        Try
            act()
        Finally
            watch.Dispose()
        End Try
        Return text
    End Function

    ''' <summary>The plain colour of a placeholder or thumbnail, which tells the images apart.</summary>
    Friend Function Colour(ByVal picture As Image) As Color
        Return CType(picture, Bitmap).GetPixel(picture.Width \ 2, picture.Height \ 2)
    End Function

    Friend Sub WritePicture(ByVal name As String, ByVal colour As Color, ByVal format As Imaging.ImageFormat)
        Using picture As New Bitmap(40, 30)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(colour)
            End Using
            picture.Save(Path.Combine(Folder, "pics", name), format)
        End Using
    End Sub

End Module
