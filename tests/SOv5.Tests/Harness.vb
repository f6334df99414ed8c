Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one STA thread, the thread whose default forms the program uses, and
''' gives each test a fresh copy of the program's data folder beside the running host.
''' </summary>
Public Module Harness
    ''' <summary>
    ''' Queue of test bodies. Run adds to it and the UI thread below takes jobs off it one at a
    ''' time, in order.
    ''' </summary>
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    ''' <summary>
    ''' Started when the module is first used, so every Run call shares this single thread and its
    ''' per-thread default forms.
    ''' </summary>
    Private ReadOnly uiThread As Thread = startUiThread()
    ''' <summary>
    ''' Main is shown only once per process. Later StartMain calls reload state instead of showing
    ''' it again.
    ''' </summary>
    Private mainShown As Boolean
    ''' <summary>
    ''' Set by the first UseStub call and kept for the rest of the run.
    ''' </summary>
    Private stubProcess As Process
    ''' <summary>
    ''' Empty until UseStub runs; resetData re-points the config only once this is set.
    ''' </summary>
    Public Property stubUrl As String

    Private Function startUiThread() As Thread
        Dim t As New Thread(Sub()
                                ' BackgroundWorker posts progress and completion through the
                                ' thread's current SynchronizationContext. With this context,
                                ' those callbacks run here when messages are pumped.
                                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                ' GetConsumingEnumerable blocks while the queue is empty. No code
                                ' here calls CompleteAdding, so the loop keeps waiting for jobs
                                ' for the life of the process.
                                For Each job In jobs.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        ' Windows Forms expects an STA thread for its windows and dialogs.
        t.SetApartmentState(ApartmentState.STA)
        ' As a background thread, it does not keep the test process alive after the tests end.
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Resets the data folder, then runs body on the UI thread and rethrows what it threw.
    ''' </summary>
    Public Sub Run(body As Action)
        ' Written on the UI thread and read here only after done.Wait, so the test thread sees the
        ' exception the body threw.
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        jobs.Add(Sub()
                     Try
                         ' Every test starts from a freshly copied data folder, before the body
                         ' creates or reads anything.
                         resetData()
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        ' The calling test thread blocks until the job has run.
        done.Wait()
        ' The message is copied and the original exception is kept as the inner exception.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Pumps the UI thread's messages until cond holds, so workers' completed handlers run.
    ''' </summary>
    Public Sub WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim limit = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > limit Then Throw New TimeoutException("condition not met in " & seconds & " s")
            ' Worker completions are posted to this thread, so without pumping, IsBusy would never
            ' clear and the wait would hit the timeout.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The program's default instance of its main window on this thread.
    ''' </summary>
    Public ReadOnly Property Main As frm_main
        Get
            ' Default instances from My.Forms are per thread, so this is the window created on the
            ' UI thread that Run uses.
            Return Global.SO_v5.My.MyProject.Forms.frm_main
        End Get
    End Property

    Friend ReadOnly Property Program As Global.SO_v5.My.MyProject.MyForms
        Get
            Return Global.SO_v5.My.MyProject.Forms
        End Get
    End Property

    Public Sub WaitIdle()
        ' Or, unlike OrElse, evaluates every worker. The wait ends only when none of the listed
        ' workers is busy.
        WaitFor(Function() Not (visuals.bWorker_drawSeriesList.IsBusy Or visuals.bWorker_drawEpisodesList.IsBusy Or
                    apiCommand.bWorker_addSerie.IsBusy Or apiCommand.bWorker_updateDatabase.IsBusy Or
                    fileCommand.bWorker_buildFileSystem.IsBusy Or rss.bworker_checkRSSseries.IsBusy Or
                    rss.bworker_checkRSSNews.IsBusy Or api_theMovieDb.bWorker_drawDiscoverSeries.IsBusy))
        ' One more pump lets handlers queued by the last completion run before the test goes on.
        Application.DoEvents()
    End Sub

    Public ReadOnly Property DataPath As String
        Get
            ' The data folder sits beside the running host.
            Return Path.Combine(Application.StartupPath, "data")
        End Get
    End Property

    Private Sub resetData()
        ' Deletes the previous test's data, then copies a fresh one from the data folder shipped
        ' beside the test assembly.
        If Directory.Exists(DataPath) Then Directory.Delete(DataPath, True)
        My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"), DataPath)
        ' Clears apiToken so no token carries from one test into the next.
        apiToken = ""
        ' The copied config has its own service addresses, so once the stub is running they are
        ' pointed at it again on every reset.
        If stubUrl <> "" Then pointConfigAtStub()
    End Sub

    ''' <summary>
    ''' Shows the main window once (its Load is the program's start), then reloads the series list
    ''' from disk.
    ''' </summary>
    Public Sub StartMain()
        If Not mainShown Then
            Main.Show()
            mainShown = True
        Else
            ' Later starts reload the screen, untick the archived filter and redraw the list, so
            ' series written by the test appear.
            loadScreen()
            Main.ckb_series_seeArchived.Checked = False
            drawSeriesList(1, False, "", True)
        End If
        WaitIdle()
    End Sub

    Public Sub SetConfig(line As Byte, value As String)
        writeLineTextFile(Path.Combine(DataPath, "SO2017.cfg"), line, value)
    End Sub

    ''' <summary>
    ''' Writes data\series\id\id.xml. Each episode is "season;number;aired;viewed", and ";id" may follow.
    ''' </summary>
    Public Sub WriteSerie(id As String, name As String, ParamArray episodes As String())
        ' Example: WriteSerie("801", ..., "1;2;2010-01-08;false") writes season 1, episode 2,
        ' viewed false, with id "80112". Each episode string needs at least four fields, or
        ' indexing f throws.
        Dim xml = <Data>
                      <Series><id><%= id %></id><seriesName><%= name %></seriesName><banner></banner><status>Continuing</status>
                          <firstAired>2010-01-01</firstAired><lastUpdated>100</lastUpdated><airsDayOfWeek>Monday</airsDayOfWeek>
                          <arquived>false</arquived><comments></comments></Series>
                      <Actor><actorId>1</actorId><actorName>Ann Actor</actorName><actorRole>Lead</actorRole><actorImage>actors/1.jpg</actorImage></Actor>
                      <%= From ep In episodes Let f = ep.Split(";"c) Select
                          <Episode><airedEpisodeNumber><%= f(1) %></airedEpisodeNumber><airedSeason><%= f(0) %></airedSeason>
                              <episodeName>Ep <%= f(1) %></episodeName><firstAired><%= f(2) %></firstAired><id><%= If(f.Length > 4, f(4), id & f(0) & f(1)) %></id>
                              <lastUpdated>100</lastUpdated><viewed><%= f(3) %></viewed></Episode> %>
                  </Data>
        ' An existing folder is kept and an earlier file for the same id is overwritten.
        Directory.CreateDirectory(Path.Combine(DataPath, "series", id))
        xml.Save(Path.Combine(DataPath, "series", id, id & ".xml"))
    End Sub

    Public Function ReadSerie(id As String) As XElement
        Return XElement.Load(Path.Combine(DataPath, "series", id, id & ".xml"))
    End Function

    Public Function Day(offset As Integer) As String
        ' Same yyyy-MM-dd form as the aired field WriteSerie takes; for example, Day(-1) is
        ' yesterday.
        Return Now.AddDays(offset).ToString("yyyy-MM-dd")
    End Function

#Region "Message boxes"
    Public ReadOnly Property Messages As New List(Of String)
    Private answerTimer As Windows.Forms.Timer
    Private answer As DialogResult
    Private answerText As String

    ''' <summary>
    ''' Raises a control's Click as a mouse click would (a check box toggles first).
    ''' </summary>
    Public Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub Tick(timer As Windows.Forms.Timer)
        ' Invokes the protected OnTick, so the timer's Tick handlers run at once whether or not
        ' the timer is enabled.
        GetType(Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(timer, {EventArgs.Empty})
    End Sub

    Public Sub Raise(control As Control, method As String, args As EventArgs)
        ' Looked up with the argument's runtime type. The default binder still accepts a derived
        ' type, so MouseEventArgs finds OnClick(EventArgs).
        control.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(control, {args})
        ' Pumps messages so anything the handler posted runs before the test checks the result.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' From now on every message box the program opens is answered with result, and its text kept
    ''' in Messages.
    ''' </summary>
    Public Sub AnswerDialogs(result As DialogResult, Optional text As String = Nothing)
        ' Messages is cleared on every call, so a test sees only the dialogs opened after this
        ' point.
        Messages.Clear()
        answer = result
        answerText = text
        If answerTimer Is Nothing Then
            ' Created once, on the UI thread. A modal dialog runs its own message loop, so this
            ' Forms timer keeps ticking while the program waits in ShowDialog.
            answerTimer = New Windows.Forms.Timer With {.Interval = 50}
            AddHandler answerTimer.Tick, AddressOf answerTimer_Tick
            answerTimer.Start()
        End If
    End Sub

    Private Sub answerTimer_Tick(sender As Object, e As EventArgs)
        ' ToList takes a snapshot, because closing a dialog changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal Then
                ' A form with a private msgbox_text field has its text recorded from that field;
                ' any other form has its caption recorded.
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, text.GetValue(f)))
                Dim box = allControls(f).OfType(Of TextBox).FirstOrDefault
                ' The first TextBox found gets answerText only when a text was given, as with
                ' "1080p" in the RSS test.
                If box IsNot Nothing And answerText IsNot Nothing Then box.Text = answerText
                ' Setting DialogResult on a modal form closes it and returns this result from
                ' ShowDialog.
                f.DialogResult = answer
            End If
        Next
    End Sub
    Public Function allControls(parent As Control) As IEnumerable(Of Control)
        ' Depth-first: each control comes before its own descendants.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(allControls(c)))
    End Function
#End Region

#Region "Stand-in services"
    ''' <summary>
    ''' Starts the stand-in from stubs/ on a free port once, and points config lines 66 to 70 at it.
    ''' </summary>
    Public Sub UseStub()
        If stubProcess Is Nothing Then
            ' Port 0 lets the system choose a free port. The listener is stopped so the stub can
            ' bind that number.
            Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            listener.Start()
            Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
            listener.Stop()
            ' The stub is started under mono and given the port and this process's id.
            stubProcess = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SOv5.Stubs.exe") & """ " & port & " " & Process.GetCurrentProcess().Id) With {.UseShellExecute = False})
            stubUrl = "http://127.0.0.1:" & port & "/"
            ' Polls the news feed until it answers. After 30 seconds, the filter no longer matches
            ' and the last error propagates.
            Dim limit = Now.AddSeconds(30)
            Do
                Try
                    Using c As New Net.WebClient
                        c.DownloadString(stubUrl & "feeds/news")
                    End Using
                    Exit Do
                Catch ex As Exception When Now < limit
                    Thread.Sleep(200)
                End Try
            Loop
        End If
        pointConfigAtStub()
    End Sub

    Private Sub pointConfigAtStub()
        SetConfig(66, stubUrl & "tvdb")
        SetConfig(67, stubUrl & "banners/")
        SetConfig(68, stubUrl & "tmdb/")
        SetConfig(69, stubUrl & "t/p/w154/")
        SetConfig(70, stubUrl & "feeds/so")
    End Sub
#End Region
End Module
