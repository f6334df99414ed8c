Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.ComponentModel
Imports System.Text

''' <summary>
''' Keeps series feed matches, general news items and a filtered news list in module-level lists,
''' and fills them from feeds downloaded to the temp folder. checkRSSFeed and checkRSSnews wait
''' until no conflicting worker runs, show the loading screen and start a BackgroundWorker. Its
''' DoWork downloads and parses the feed, ProgressChanged updates the progress bar and label, and
''' RunWorkerCompleted updates the form and hides the loading screen. Series matches persist between
''' runs: DoWork saves them through writeRssItems, and loadRssSerieItems reads them back into
''' rssItemsList and the list box. checkSORSSFeedNews runs on the caller's thread with a fixed item
''' path and no worker.
''' </summary>
Module rss

    ''' <summary>
    ''' Series feed matches, oldest first. The series DoWork appends to it on the worker thread, and
    ''' the completion handler and loadRssSerieItems read it, so it should only be touched while no
    ''' series worker is running.
    ''' </summary>
    Public rssItemsList As New List(Of rssItemSerie)
    ''' <summary>
    ''' News items from the latest news check; the news DoWork clears and refills it each run, and
    ''' the news completion handler turns it into the HTML page.
    ''' </summary>
    Public rssNewsItemsList As New List(Of rssItem)
    ''' <summary>
    ''' Items from the second news feed whose category passes the filter in checkSORSSFeedNews;
    ''' cleared at the start of every call.
    ''' </summary>
    Public rssSONews As New List(Of rssItem)
    ''' <summary>
    ''' Set by the series DoWork when at least one new match was added and reset at the start of
    ''' each run; the completion handler redraws the list box only when it is set.
    ''' </summary>
    Public Property rssSeries_redrawFlag As Boolean
    ''' <summary>
    ''' Set when a new match belongs to a series that asks for a notification; it is read only
    ''' inside the redraw branch, so it takes effect only together with the redraw flag.
    ''' </summary>
    Public Property rssSeries_notifyFlag As Boolean

    ''' <summary>
    ''' Returns True only when the identifier contains every semicolon-separated key (with
    ''' apostrophes removed from the key) and none of the non-empty excluded keys, comparing
    ''' case-insensitively by substring. An empty key list splits into one empty key, which every
    ''' text contains, so it passes. Example: the title "Show Name S01E02 720p" arrives as
    ''' "shownames01e02720p". The keys "shownames01;720p" both match and the excluded "1080p" does
    ''' not, giving True; adding "720p" to the excluded list gives False.
    ''' </summary>
    Function verifyIdentifier(identifierText As String, listOfKeys As String, listOfNoKeys As String) As Boolean
        Dim boolKeyFound As Boolean = False

        ' The first missing key ends the check with False, so every key must match.
        For Each key As String In listOfKeys.Split(";"c)
            If identifierText.ToLower.Contains(key.ToLower.Replace("'", "")) Then
                boolKeyFound = True
            Else
                Return False
            End If
        Next

        ' Empty entries, such as one left by a trailing semicolon or an empty list, are ignored
        ' because of the non-empty test.
        For Each noKey As String In listOfNoKeys.Split(";"c)
            If identifierText.ToLower.Contains(noKey.ToLower) And noKey <> "" Then
                Return False
            Else
                boolKeyFound = True
            End If
        Next

        ' Reaching this point means every key matched and no excluded key did; Split always yields
        ' at least one entry, so the flag is True by then.
        Return boolKeyFound

    End Function

    ''' <summary>
    ''' The run commands open only links from the feed: a value that is not an absolute link, or
    ''' that names a local file or program, throws, and the caller shows the error.
    ''' </summary>
    Function webLink(value As String) As String
        ' New Uri throws for Nothing and for relative, empty or malformed text, and a file-scheme
        ' Uri is rejected here; any other absolute link is returned unchanged for Process.Start.
        If New Uri(value).IsFile Then Throw New ArgumentException("Not a web link: " + value)
        Return value
    End Function

    ''' <summary>
    ''' Starts the series feed check in the background. Both waits pump the message loop with
    ''' DoEvents so the form keeps responding while busy workers finish. RunWorkerAsync throws
    ''' InvalidOperationException if the worker is still busy, and the first wait keeps this check
    ''' from starting while the list-drawing worker runs.
    ''' </summary>
    Friend Sub checkRSSFeed()

        While visuals.bWorker_drawSeriesList.IsBusy = True
            Application.DoEvents()
        End While

        While bworker_checkRSSseries.IsBusy = True
            Application.DoEvents()
        End While

        ' The loading screen and progress bar are reset before the start, so the first
        ' ProgressChanged begins from zero.
        frm_main.showLoadingScreen(True, True, "right")
        frm_main.prg_waitRight.Value = 0
        bworker_checkRSSseries.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' One shared worker for series checks; its DoWork, ProgressChanged and RunWorkerCompleted
    ''' handlers below are attached through Handles.
    ''' </summary>
    Public WithEvents bworker_checkRSSseries As New BackgroundWorker
    ''' <summary>
    ''' Runs on a worker thread. It downloads the series feed, matches every feed item against each
    ''' series that follows the feed, records new matches, and performs the open, download and run
    ''' actions enabled in the config for each match. writeRssItems runs afterwards even when the
    ''' check is switched off or fails, so the saved file is rewritten and pruned every run.
    ''' </summary>
    Private Sub bworker_checkRSSseriesDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bworker_checkRSSseries.DoWork

        ' Flags are cleared first so the completion handler reacts only to matches found in this
        ' run.
        rssSeries_redrawFlag = False
        rssSeries_notifyFlag = False

        ' Set here, before the first ReportProgress, because ReportProgress throws when progress
        ' reporting is off.
        bworker_checkRSSseries.WorkerReportsProgress = True
        bworker_checkRSSseries.WorkerSupportsCancellation = True


        Dim x As Integer = 0

        ' This config entry switches the feed check on or off; its text is converted to Boolean
        ' implicitly, so it must read as a Boolean value.
        If readLineTextFile(fileConfig, 27) Then

            Dim rssFeedLink As String = readLineTextFile(fileConfig, 28)
            Dim XMLparentNode As String = readLineTextFile(fileConfig, 29)
            Dim XMLelementMatchName As String = readLineTextFile(fileConfig, 6)
            Dim XMLnameSpace As String = readLineTextFile(fileConfig, 17)
            Dim XMLnameSpaceLink As String = readLineTextFile(fileConfig, 8)
            Dim XMLelement1_name As String = readLineTextFile(fileConfig, 9)
            Dim XMLelement2_name As String = readLineTextFile(fileConfig, 10)
            ' Implicit conversions: this entry must be Boolean text, and the separator below takes
            ' the first character of its entry.
            Dim XMLuseAttributes As Boolean = readLineTextFile(fileConfig, 11)
            Dim XMLattributeToMatch_name As String = readLineTextFile(fileConfig, 12)
            Dim XMLattribute1_name As String = readLineTextFile(fileConfig, 13)
            Dim XMLattribute2_name As String = readLineTextFile(fileConfig, 14)
            Dim XMLseparationChar As Char = readLineTextFile(fileConfig, 16)

            Try
                ' Only series whose config has feed following turned on take part; the outer loop
                ' iterates over these, and progress is measured against their count.
                Dim seriesWithRss As New List(Of serieConfig)
                For Each serie As Serie In fileCommand.seriesList
                    Dim serieConfig As serieConfig = fileCommand.getSerieConfig(serie.id)
                    If serieConfig.followRss = True Then seriesWithRss.Add(serieConfig)
                Next

                ' The temp copy of the feed is replaced on each run; DownloadFile writes the new
                ' copy and XmlDocument.Load parses it from disk.
                If File.Exists(Application.StartupPath + "\data\temp\tempRSS.xml") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\temp\tempRSS.xml")

                Dim webClientNews As New WebClient()
                webClientNews.Headers.Add("User-Agent: Other")
                webClientNews.DownloadFile(rssFeedLink, Application.StartupPath + "\data\temp\tempRSS.xml")

                Dim rss As New XmlDocument()
                rss.Load(Application.StartupPath + "\data\temp\tempRSS.xml")

                ' The configured XPath selects the nodes treated as feed items; an empty selection
                ' yields no matches, but progress still advances per series.
                Dim channel As XmlNodeList = rss.SelectNodes(XMLparentNode)

                ' Each series is checked against every feed item, so one item can match several
                ' series, but the title duplicate check below records it only for the first series
                ' that matches.
                For Each serieConfig As serieConfig In seriesWithRss

                    For Each node As XmlNode In channel

                        Dim serieKeywords As String = serieConfig.RssKeywords
                        Dim serieNotKeywords As String = serieConfig.RssNotKeywords

                        ' The configured match element supplies the text tested against the
                        ' keywords; items without it are skipped, and a series with no keywords
                        ' never matches.
                        Dim title1 As XmlNode = node.SelectSingleNode(XMLelementMatchName)

                        If Not IsNothing(title1) And serieKeywords <> "" Then

                            ' Spaces are removed from the title and both key lists are lowercased,
                            ' so a keyword containing a space cannot match the space-free title.
                            If verifyIdentifier(title1.InnerText.ToLower.Replace(" ", ""), serieKeywords.ToLower, serieNotKeywords.ToLower) Then

                                Dim newXMLrssItem As New rssItemSerie()
                                With newXMLrssItem
                                    ' The original title text, with spaces and case kept; it is
                                    ' both the display text and the duplicate key.
                                    .elementToMatchValue = title1.InnerText

                                    If XMLelement1_name <> "" Then
                                        Dim element1_value As XmlNode

                                        ' A name with a colon is treated as prefixed. The
                                        ' configured prefix and namespace URI are registered
                                        ' against the document's name table so the XPath can
                                        ' resolve it. Both must be non-empty, or the name is
                                        ' queried without the manager.
                                        If XMLelement1_name.Contains(":") And XMLnameSpace <> "" And XMLnameSpaceLink <> "" Then
                                            Dim ns As XmlNamespaceManager = New XmlNamespaceManager(rss.NameTable)
                                            ns.AddNamespace(XMLnameSpace, XMLnameSpaceLink)
                                            element1_value = node.SelectSingleNode(XMLelement1_name, ns)

                                        Else
                                            element1_value = node.SelectSingleNode(XMLelement1_name)
                                        End If

                                        ' A missing element leaves element1_value as Nothing,
                                        ' which skips the epFailedMatch check below and is written
                                        ' as an empty string by writeRssItems.
                                        If Not IsNothing(element1_value) Then
                                            .element1_value = element1_value.InnerText
                                        End If
                                    End If

                                    If XMLelement2_name <> "" Then
                                        Dim element2_value As XmlNode

                                        ' Same prefix handling as element1, with its own manager.
                                        If XMLelement2_name.Contains(":") And XMLnameSpace <> "" And XMLnameSpaceLink <> "" Then
                                            Dim ns As XmlNamespaceManager = New XmlNamespaceManager(rss.NameTable)
                                            ns.AddNamespace(XMLnameSpace, XMLnameSpaceLink)
                                            element2_value = node.SelectSingleNode(XMLelement2_name, ns)

                                        Else
                                            element2_value = node.SelectSingleNode(XMLelement2_name)
                                        End If

                                        If Not IsNothing(element2_value) Then
                                            .element2_value = element2_value.InnerText
                                        End If
                                    End If

                                    ' XMLuseAttributes.ToString gives "True" or "False", so the
                                    ' lowercase comparison just tests the Boolean value.
                                    If XMLuseAttributes.ToString.ToLower = "true" And XMLattributeToMatch_name <> "" Then
                                        Dim matchAttributes As XmlAttributeCollection
                                        Try
                                            ' A missing node makes .Attributes throw a
                                            ' NullReferenceException, which is caught and treated
                                            ' as no attributes.
                                            matchAttributes = node.SelectSingleNode(XMLattributeToMatch_name).Attributes
                                        Catch ex As Exception
                                            matchAttributes = Nothing
                                        End Try

                                        If Not IsNothing(matchAttributes) Then
                                            ' Attributes are picked by exact, case-sensitive name;
                                            ' if both configured names are the same, the attribute
                                            ' fills both values.
                                            For Each attribute As XmlAttribute In matchAttributes
                                                If attribute.Name = XMLattribute1_name Then
                                                    .attribute1_Value = attribute.Value.ToString
                                                End If
                                                If attribute.Name = XMLattribute2_name Then
                                                    .attribute2_Value = attribute.Value.ToString
                                                End If
                                            Next
                                        End If
                                    End If

                                    ' The receive time feeds the list box text and the five-day
                                    ' pruning in writeRssItems.
                                    .dateReceived = DateAndTime.Now
                                End With


                                ' An item counts as already known in two cases. One is when
                                ' frm_main.epFailedMatch reports it for this series, which is
                                ' checked only when that config option is on and element1 was
                                ' found. The other is when its title equals a stored title,
                                ' ignoring case. Either case suppresses every action below.
                                Dim existsItemInList As Boolean = False
                                If readLineTextFile(fileConfig, 15).ToLower = "true" And Not IsNothing(newXMLrssItem.element1_value) Then

                                    existsItemInList = frm_main.epFailedMatch(serieConfig.serieId, newXMLrssItem.element1_value, XMLseparationChar)
                                End If

                                ' Case-insensitive title comparison over everything recorded,
                                ' including entries reloaded from the saved file.
                                For Each itemSerie As rssItemSerie In rssItemsList
                                    If itemSerie.elementToMatchValue.ToLower = newXMLrssItem.elementToMatchValue.ToLower Then existsItemInList = True : Exit For
                                Next

                                If Not existsItemInList Then
                                    rssItemsList.Add(newXMLrssItem)

                                    ' Marks the run as changed so the completion handler redraws;
                                    ' the notify flag only adds the notification window.
                                    rssSeries_redrawFlag = True

                                    If serieConfig.showRssNotification = True Then rssSeries_notifyFlag = True

                                    ' A series with the override set keeps the match listed but
                                    ' skips every open, download and run action.
                                    If serieConfig.overrideSaveAndRun = False Then

                                        ' Each value has three actions, each behind its own config
                                        ' switch: open the value as a web link, download it into
                                        ' the configured folder, and start the downloaded file.
                                        ' The target path is the folder, plus a slash if it lacks
                                        ' one, plus the last path segment of the value. A folder
                                        ' "C:\dl" and a value ending in "ep1.dat" give
                                        ' "C:\dl/ep1.dat". Each action has its own Try, so a
                                        ' failing action shows an error and the next one still
                                        ' runs.
                                        If readLineTextFile(fileConfig, 18).ToLower = "true" Then
                                            ' webLink throws for Nothing, non-absolute or file
                                            ' links, and showError reports that instead of
                                            ' starting a process.
                                            Try : Process.Start(webLink(newXMLrssItem.element1_value)) : Catch ex As Exception : showError("in element1 run", ex) : End Try
                                        End If
                                        If readLineTextFile(fileConfig, 19).ToLower = "true" Then
                                            Try
                                                Dim downloadClient As New WebClient
                                                ' DownloadFile blocks this worker thread until the
                                                ' file is written; the client is disposed only after
                                                ' a successful download.
                                                downloadClient.DownloadFile(newXMLrssItem.element1_value, IIf(readLineTextFile(fileConfig, 56).EndsWith("/"), readLineTextFile(fileConfig, 56) + Path.GetFileName(newXMLrssItem.element1_value), readLineTextFile(fileConfig, 56) + "/" + Path.GetFileName(newXMLrssItem.element1_value)))
                                                downloadClient.Dispose()
                                            Catch ex As Exception
                                                showError("Failed download file in element1", ex)
                                            End Try
                                        End If
                                        If readLineTextFile(fileConfig, 20).ToLower = "true" Then
                                            Try
                                                ' A 350 ms pause comes before starting the file at
                                                ' the same folder-and-name path the download step
                                                ' uses. The start uses whatever file is at that
                                                ' path; a missing one ends in showError.
                                                Threading.Thread.Sleep(350)
                                                Process.Start(IIf(readLineTextFile(fileConfig, 56).EndsWith("/"), readLineTextFile(fileConfig, 56) + Path.GetFileName(newXMLrssItem.element1_value), readLineTextFile(fileConfig, 56) + "/" + Path.GetFileName(newXMLrssItem.element1_value)))
                                            Catch ex As Exception
                                                showError("in element1 saveRun", ex)
                                            End Try
                                        End If

                                        ' The same three actions for element2, with its own folder
                                        ' entry.
                                        If readLineTextFile(fileConfig, 21).ToLower = "true" Then
                                            Try : Process.Start(webLink(newXMLrssItem.element2_value)) : Catch ex As Exception : showError("in element2 run", ex) : End Try
                                        End If
                                        If readLineTextFile(fileConfig, 22).ToLower = "true" Then
                                            Try
                                                Dim downloadClient As New WebClient
                                                downloadClient.DownloadFile(newXMLrssItem.element2_value, IIf(readLineTextFile(fileConfig, 57).EndsWith("/"), readLineTextFile(fileConfig, 57) + Path.GetFileName(newXMLrssItem.element2_value), readLineTextFile(fileConfig, 57) + "/" + Path.GetFileName(newXMLrssItem.element2_value)))
                                                downloadClient.Dispose()
                                            Catch ex As Exception
                                                showError("Failed download file in element2", ex)
                                            End Try
                                        End If
                                        If readLineTextFile(fileConfig, 23).ToLower = "true" Then
                                            Try
                                                Threading.Thread.Sleep(350)
                                                Process.Start(IIf(readLineTextFile(fileConfig, 57).EndsWith("/"), readLineTextFile(fileConfig, 57) + Path.GetFileName(newXMLrssItem.element2_value), readLineTextFile(fileConfig, 57) + "/" + Path.GetFileName(newXMLrssItem.element2_value)))
                                            Catch ex As Exception
                                                showError("in element2 saveRun", ex)
                                            End Try
                                        End If

                                        ' The same actions for attribute1. Attribute values stay
                                        ' Nothing when attributes are off or not found, so the
                                        ' open action then reports an error.
                                        If readLineTextFile(fileConfig, 50).ToLower = "true" Then
                                            Try : Process.Start(webLink(newXMLrssItem.attribute1_Value)) : Catch ex As Exception : showError("in att1 run", ex) : End Try
                                        End If
                                        If readLineTextFile(fileConfig, 51).ToLower = "true" Then
                                            Try
                                                Dim downloadClient As New WebClient
                                                downloadClient.DownloadFile(newXMLrssItem.attribute1_Value, IIf(readLineTextFile(fileConfig, 58).EndsWith("/"), readLineTextFile(fileConfig, 58) + Path.GetFileName(newXMLrssItem.attribute1_Value), readLineTextFile(fileConfig, 58) + "/" + Path.GetFileName(newXMLrssItem.attribute1_Value)))
                                                downloadClient.Dispose()
                                            Catch ex As Exception
                                                showError("Failed download file in att1", ex)
                                            End Try
                                        End If
                                        If readLineTextFile(fileConfig, 52).ToLower = "true" Then
                                            Try
                                                Threading.Thread.Sleep(350)
                                                Process.Start(IIf(readLineTextFile(fileConfig, 58).EndsWith("/"), readLineTextFile(fileConfig, 58) + Path.GetFileName(newXMLrssItem.attribute1_Value), readLineTextFile(fileConfig, 58) + "/" + Path.GetFileName(newXMLrssItem.attribute1_Value)))
                                            Catch ex As Exception
                                                showError("in att1 saveRun", ex)
                                            End Try
                                        End If

                                        ' The same actions for attribute2, with its own folder
                                        ' entry.
                                        If readLineTextFile(fileConfig, 53).ToLower = "true" Then
                                            Try : Process.Start(webLink(newXMLrssItem.attribute2_Value)) : Catch ex As Exception : showError("in att2 run", ex) : End Try
                                        End If
                                        If readLineTextFile(fileConfig, 54).ToLower = "true" Then
                                            Try
                                                Dim downloadClient As New WebClient
                                                downloadClient.DownloadFile(newXMLrssItem.attribute2_Value, IIf(readLineTextFile(fileConfig, 59).EndsWith("/"), readLineTextFile(fileConfig, 59) + Path.GetFileName(newXMLrssItem.attribute2_Value), readLineTextFile(fileConfig, 59) + "/" + Path.GetFileName(newXMLrssItem.attribute2_Value)))
                                                downloadClient.Dispose()
                                            Catch ex As Exception
                                                showError("Failed download file in att2", ex)
                                            End Try
                                        End If
                                        If readLineTextFile(fileConfig, 55).ToLower = "true" Then
                                            Try
                                                Threading.Thread.Sleep(350)
                                                Process.Start(IIf(readLineTextFile(fileConfig, 59).EndsWith("/"), readLineTextFile(fileConfig, 59) + Path.GetFileName(newXMLrssItem.attribute2_Value), readLineTextFile(fileConfig, 59) + "/" + Path.GetFileName(newXMLrssItem.attribute2_Value)))
                                            Catch ex As Exception
                                                showError("in att2 saveRun", ex)
                                            End Try
                                        End If
                                    End If

                                End If

                            End If

                        End If

                    Next

                    ' Progress counts finished series, not feed items.
                    x += 1

                    ' VB's / gives a Double, which is rounded to Integer for ReportProgress; with
                    ' three series the steps are 33, 67 and 100. The loop never runs when no
                    ' series follows the feed, so the count is never zero here.
                    bworker_checkRSSseries.ReportProgress((x * 100) / (seriesWithRss.Count))

                Next
                ' Disposed only on the success path; a failure goes straight to showError.
                webClientNews.Dispose()

            Catch ex As Exception
                showError("in rssSeries bworker", ex)
            End Try

        End If

        ' Runs whether or not the check ran or succeeded, so the saved file mirrors rssItemsList
        ' minus entries older than five days.
        writeRssItems(rssItemsList)

    End Sub
    ''' <summary>
    ''' Raised on the thread that started the worker, so the form controls can be updated here; the
    ''' label combines a language string with the percentage.
    ''' </summary>
    Private Sub bworker_checkRSSseriesProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bworker_checkRSSseries.ProgressChanged

        frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 142) + " " + e.ProgressPercentage.ToString + "%"
        frm_main.prg_waitRight.Refresh()
        frm_main.prg_waitRight.Value = e.ProgressPercentage

    End Sub
    ''' <summary>
    ''' Completion handler. The list box is rebuilt only when the run added matches, and the
    ''' notification window and system sound follow the same flag. The loading screen is hidden in
    ''' every case.
    ''' </summary>
    Private Sub bworker_checkRSSseriesWorkCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bworker_checkRSSseries.RunWorkerCompleted
        If rssSeries_redrawFlag Then
            frm_main.lb_rssSeries.Items.Clear()
            For Each item As rssItemSerie In rssItemsList
                ' Each entry is inserted at the top, so the last item of rssItemsList appears
                ' first; the text is the received time, " > " and the title, the same format
                ' loadRssSerieItems uses.
                frm_main.lb_rssSeries.Items.Insert(0, item.dateReceived + " > " + item.elementToMatchValue)
            Next


            If rssSeries_notifyFlag Then
                frm_main.showWindow(3)
            End If

            ' The sound plays after any new match, regardless of each series' notification
            ' setting.
            If readLineTextFile(fileConfig, 24).ToLower = "true" Then
                Try : My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand) : Catch ex As Exception : showError("in play system sound rss serie found", ex) : End Try
            End If
        End If

        frm_main.showLoadingScreen(False, False, "right")
    End Sub

    ''' <summary>
    ''' Same start sequence as checkRSSFeed for the news worker; the label gets its waiting text
    ''' before the first progress report.
    ''' </summary>
    Sub checkRSSnews()

        While visuals.bWorker_drawSeriesList.IsBusy = True
            Application.DoEvents()
        End While

        While bworker_checkRSSNews.IsBusy = True
            Application.DoEvents()
        End While

        frm_main.showLoadingScreen(True, True, "right")

        frm_main.prg_waitRight.Value = 0
        frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 142)

        bworker_checkRSSNews.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' A separate worker for the news feed, so news and series checks have separate busy states.
    ''' </summary>
    Public WithEvents bworker_checkRSSNews As New BackgroundWorker
    ''' <summary>
    ''' Runs on a worker thread and rebuilds rssNewsItemsList from the news feed, using the element
    ''' list and namespace from getRssNewsConfig. With no config nothing is downloaded and the list
    ''' stays empty, but the completion handler still builds and shows the page.
    ''' </summary>
    Private Sub bworker_checkRSSNewsDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bworker_checkRSSNews.DoWork
        bworker_checkRSSNews.WorkerReportsProgress = True
        bworker_checkRSSNews.WorkerSupportsCancellation = True

        Dim x As Integer = 0

        ' Cleared before the config check, so an empty or failed run keeps no items from an
        ' earlier run.
        rssNewsItemsList.Clear()
        Dim rssNewsConfig As rssNewsConfig = getRssNewsConfig()

        If Not IsNothing(rssNewsConfig) Then

            Try
                If File.Exists(Application.StartupPath + "\data\temp\tempNewsRSS.xml") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\temp\tempNewsRSS.xml")

                Dim webClientNews As New WebClient()

                webClientNews.DownloadFile(readLineTextFile(fileConfig, 32), Application.StartupPath + "\data\temp\tempNewsRSS.xml")
                Dim rss As New XmlDocument()
                rss.Load(Application.StartupPath + "\data\temp\tempNewsRSS.xml")
                ' The feed URL and item XPath come from fixed config entries, while the element
                ' names come from the news config object.
                Dim channel As XmlNodeList = rss.SelectNodes(readLineTextFile(fileConfig, 35))

                For Each node As XmlNode In channel
                    Dim newRssItem As New rssItem()

                    ' Each configured element is looked up in the feed item; a found one is copied
                    ' as a fresh elementsAndCommands holding only the id and the text.
                    For Each item As elementsAndCommands In rssNewsConfig.elementsAndCommands
                        Dim nodeItem As New elementsAndCommands
                        Dim nodeElement As XmlNode

                        ' Prefixed element names use the news config's own prefix and namespace
                        ' URI, which are registered anew for each lookup.
                        If item.elementId.Contains(":") And rssNewsConfig.RssNameSpace <> "" And rssNewsConfig.RssNameSpaceLink <> "" Then
                            Dim ns As XmlNamespaceManager = New XmlNamespaceManager(rss.NameTable)
                            ns.AddNamespace(rssNewsConfig.RssNameSpace, rssNewsConfig.RssNameSpaceLink)
                            nodeElement = node.SelectSingleNode(item.elementId, ns)

                        Else
                            nodeElement = node.SelectSingleNode(item.elementId)
                        End If

                        ' An item enters the list only once one of its elements is found, so feed
                        ' items with none of the configured elements are dropped. The same object
                        ' keeps receiving later elements, and whether the check below adds it
                        ' again rests on rssItem.Equals.
                        If Not IsNothing(nodeElement) Then
                            nodeItem.elementId = item.elementId
                            nodeItem.elementValue = nodeElement.InnerText
                            newRssItem.subElements.Add(nodeItem)

                            Dim itemAlreadyExists As Boolean = False
                            For Each rssItem As rssItem In rssNewsItemsList
                                If rssItem.Equals(newRssItem) Then itemAlreadyExists = True
                            Next
                            If itemAlreadyExists = False Then
                                rssNewsItemsList.Add(newRssItem)
                            End If
                        End If
                    Next
                    x += 1
                    ' Progress is counted per feed item; the division runs only inside the loop,
                    ' so an empty selection never divides by zero.
                    bworker_checkRSSNews.ReportProgress((x * 100) / (channel.Count))
                Next

                webClientNews.Dispose()

            Catch ex As Exception
                showError("Failed get News Feed: ", ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same UI update as the series progress handler.
    ''' </summary>
    Private Sub bworker_checkRSSNewsProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bworker_checkRSSNews.ProgressChanged
        frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 142) + " " + e.ProgressPercentage.ToString + "%"
        frm_main.prg_waitRight.Refresh()

        frm_main.prg_waitRight.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Builds an HTML page from rssNewsItemsList, writes it to the temp folder and points the news
    ''' browser control at it. The news window is then shown if its config asks for it. This runs
    ''' even when the worker found nothing, producing a page with only the header.
    ''' </summary>
    Private Sub bworker_checkRSSNewsWorkCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bworker_checkRSSNews.RunWorkerCompleted

        frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 149)

        Dim htmlString As New StringBuilder
        htmlString.Append("  <!DOCTYPE html> 
                            <html> 
                                <head> ")

        ' This config entry is converted implicitly to Boolean and turns on size rules. img and
        ' image elements get width and height percentages from two entries, and body gets them
        ' from two others.
        If readLineTextFile(fileConfig, 43) Then

            htmlString.Append(" <style> img { width: " + readLineTextFile(fileConfig, 41).ToString + "%; height:" + readLineTextFile(fileConfig, 42).ToString + "%; } image { width:" + readLineTextFile(fileConfig, 41) + "%; height:" + readLineTextFile(fileConfig, 42) + "%; } body { width:" + readLineTextFile(fileConfig, 39) + "%; height:" + readLineTextFile(fileConfig, 40) + "%; } </style>")

        End If

        ' The X-UA-Compatible meta asks the browser control for its newest document mode.
        htmlString.Append(" <meta http-equiv=""X-UA-Compatible"" content=""IE=edge"" />
                            </head>
                            <body>")

        For Each rssItem As rssItem In rssNewsItemsList
            For Each item As elementsAndCommands In rssItem.subElements

                ' One-pixel width or height attributes in the stored value are set to zero before
                ' the value is encoded into the page.
                If item.elementValue.Contains("width=""1""") Or item.elementValue.Contains("height=""1""") Then
                    Dim hideImage As String = item.elementValue.Replace("width=""1""", "width=""0""")
                    hideImage = hideImage.Replace("height=""1""", "height=""0""")
                    item.elementValue = hideImage
                End If

                ' Feed text is encoded, so its markup shows as text and never runs in the page.
                If item.elementId = "link" Then
                    ' For the "link" element, both the href and the visible text are the encoded
                    ' value, so the anchor points at the feed's address.
                    htmlString.Append("<p>" + item.elementId + ": <a href=""" + WebUtility.HtmlEncode(item.elementValue) + """>" + WebUtility.HtmlEncode(item.elementValue) + "</a></p>")
                Else
                    htmlString.Append("<p>" + item.elementId + ": " + WebUtility.HtmlEncode(item.elementValue) + "</p>")
                End If

            Next
            ' A text rule separates feed items on the page.
            htmlString.Append("<p> ===================================================== </p>")
        Next
        htmlString.Append(" </body> </html>")
        Try
            ' Opened without append, so each run replaces the previous page.
            Dim newHtmlFile As New StreamWriter(Application.StartupPath + "\data\temp\rssNews.html", False)
            newHtmlFile.WriteLine(htmlString.ToString())
            newHtmlFile.Close()
        Catch ex As Exception
            showError("in bWorker RSS NEWS write html", ex)
        End Try

        Try
            Dim filePath As String = Application.StartupPath + "\data\temp\rssNews.html"
            ' The local path becomes a file URI that the browser control loads.
            Dim targetUrl As New Uri(filePath)
            frm_rssNews.wb_rssNews.Url = targetUrl
        Catch ex As Exception
            showError("In load html/browser rss news", ex.Message)
        End Try

        ' Like the series feed's notification, the news window shows when the setting asks for it.
        If getRssNewsConfig().showRssNotification Then frm_rssNews.Show()

        ' The loading screen is hidden last, after the page is written and loaded.
        frm_main.showLoadingScreen(False, False, "right")

    End Sub


    ''' <summary>
    ''' Fetches the second news feed on the calling thread, blocking it until the download and parse
    ''' finish, and keeps items whose category contains a fixed phrase. Items go into a local list
    ''' first, so a failed download leaves rssSONews empty, since it was cleared at the start.
    ''' </summary>
    Friend Sub checkSORSSFeedNews()

        Dim rssListFeeds As New List(Of rssItem)

        rssSONews.Clear()

        Try

            If File.Exists(Application.StartupPath + "\data\temp\tempSONewsRSS.xml") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\temp\tempSONewsRSS.xml")
            Dim webClientNews As New WebClient()
            webClientNews.DownloadFile(readLineTextFile(fileConfig, 70), Application.StartupPath + "\data\temp\tempSONewsRSS.xml")
            Dim rss As New XmlDocument()
            rss.Load(Application.StartupPath + "\data\temp\tempSONewsRSS.xml")
            ' The item path is fixed to the standard RSS layout here rather than read from the
            ' config.
            Dim channel As XmlNodeList = rss.SelectNodes("rss/channel/item")
            For Each node As XmlNode In channel

                Dim newRssItem As New rssItem
                Dim title1 As XmlNode = node.SelectSingleNode("title")
                Dim category As XmlNode = node.SelectSingleNode("category")

                ' Items need both a title and a category. The title becomes the match value and
                ' the category the only sub-element, which the filter below reads at index 0.
                If Not IsNothing(title1) And Not IsNothing(category) Then
                    newRssItem.elementToMatchValue = title1.InnerText

                    Dim newSubElement As New elementsAndCommands
                    newSubElement.elementId = "category"
                    newSubElement.elementValue = category.InnerText
                    newRssItem.subElements.Add(newSubElement)
                    rssListFeeds.Add(newRssItem)

                End If
            Next
            webClientNews.Dispose()

        Catch ex As Exception
            showError("Failed get SO News Feed: ", ex)
        End Try

        For Each rssNews As rssItem In rssListFeeds
            ' Case-insensitive substring test against the category text.
            If rssNews.subElements(0).elementValue.ToString.ToLower.Contains("series organizer") Then
                rssSONews.Add(rssNews)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the given list to rssItems.xml in the temp folder, one item element per match under
    ''' an rssItemsSeries root, using child names that loadRssSerieItems reads back. The old file is
    ''' deleted first, and errors are shown through showError.
    ''' </summary>
    Sub writeRssItems(rssItems As List(Of rssItemSerie))
        Try
            If File.Exists(Application.StartupPath + "\data\temp\rssItems.xml") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\temp\rssItems.xml")

            Dim settings As XmlWriterSettings = New XmlWriterSettings
            settings.Indent = True

            ' CreateDirectory does nothing when the folder exists, so saving also works when the
            ' temp folder has not been created yet.
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\data\temp\")
            Using writer As XmlWriter = XmlWriter.Create(Application.StartupPath + "\data\temp\rssItems.xml", settings)
                writer.WriteStartDocument()
                writer.WriteStartElement("rssItemsSeries")
                For Each item As rssItemSerie In rssItems
                    ' An item is written only while its received time plus five days, passed
                    ' through Serie.replaceDate, is not earlier than the current time passed
                    ' through the same method. CDate must be able to parse the stored time, or the
                    ' whole write falls into the catch.
                    If Serie.replaceDate(CDate(item.dateReceived).AddDays(5)) >= Serie.replaceDate(DateAndTime.Now) Then
                        writer.WriteStartElement("item")
                        writer.WriteElementString("elementToMatch_Value", item.elementToMatchValue)
                        ' Missing values are written as empty elements, which loadRssSerieItems
                        ' reads back as empty strings.
                        writer.WriteElementString("element1", IIf(Not IsNothing(item.element1_value), item.element1_value, ""))
                        writer.WriteElementString("element2", IIf(Not IsNothing(item.element2_value), item.element2_value, ""))
                        writer.WriteElementString("attribute1", IIf(Not IsNothing(item.attribute1_Value), item.attribute1_Value, ""))
                        writer.WriteElementString("attribute2", IIf(Not IsNothing(item.attribute2_Value), item.attribute2_Value, ""))
                        writer.WriteElementString("dateReceived", IIf(Not IsNothing(item.dateReceived), item.dateReceived, ""))
                        writer.WriteEndElement()
                    End If
                Next
                writer.WriteEndElement()
                writer.WriteEndDocument()
                writer.Close()
            End Using

        Catch ex As Exception
            showError("", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restores rssItemsList and the list box from rssItems.xml. Both are cleared first, so a
    ''' missing file leaves them empty. Each child of the root adds one entry, inserted at the top
    ''' of the list box so the order matches the completion handler's redraw.
    ''' </summary>
    Sub loadRssSerieItems()
        rssItemsList.Clear()

        frm_main.lb_rssSeries.Items.Clear()
        If File.Exists(Application.StartupPath + "\data\temp\rssItems.xml") Then

            Dim reader As XmlReader
            reader = XmlReader.Create(Application.StartupPath + "\data\temp\rssItems.xml")
            Try
                Dim doc As XElement = XElement.Load(reader)
                For Each node As XElement In doc.Elements
                    Dim newRssItemSerie As New rssItemSerie
                    If node.Name.ToString = "item" Then
                        ' .Value on the element axis gives Nothing when the child element is
                        ' missing, and Nothing compares equal to "" in VB. In each branch pair
                        ' below, a missing or empty element therefore ends as "", and any other
                        ' text is copied.
                        If IsNothing(node.<elementToMatch_Value>.Value) Then
                            If node.<elementToMatch_Value>.Value <> "" Then
                                newRssItemSerie.elementToMatchValue = node.<element1>.Value
                            Else
                                newRssItemSerie.elementToMatchValue = ""
                            End If
                        Else
                            If node.<elementToMatch_Value>.Value <> "" Then
                                newRssItemSerie.elementToMatchValue = node.<elementToMatch_Value>.Value
                            Else
                                newRssItemSerie.elementToMatchValue = ""
                            End If
                        End If

                        If IsNothing(node.<element1>.Value) Then
                            If node.<element1>.Value <> "" Then
                                newRssItemSerie.element1_value = node.<element1>.Value
                            Else
                                newRssItemSerie.element1_value = ""
                            End If
                        Else
                            If node.<element1>.Value <> "" Then
                                newRssItemSerie.element1_value = node.<element1>.Value
                            Else
                                newRssItemSerie.element1_value = ""
                            End If
                        End If

                        If IsNothing(node.<element2>.Value) Then
                            If node.<element2>.Value <> "" Then
                                newRssItemSerie.element2_value = node.<element2>.Value
                            Else
                                newRssItemSerie.element2_value = ""
                            End If
                        Else
                            If node.<element2>.Value <> "" Then
                                newRssItemSerie.element2_value = node.<element2>.Value
                            Else
                                newRssItemSerie.element2_value = ""
                            End If
                        End If

                        If IsNothing(node.<attribute1>.Value) Then
                            If node.<attribute1>.Value <> "" Then
                                newRssItemSerie.attribute1_Value = node.<attribute1>.Value
                            Else
                                newRssItemSerie.attribute1_Value = ""
                            End If
                        Else
                            If node.<attribute1>.Value <> "" Then
                                newRssItemSerie.attribute1_Value = node.<attribute1>.Value
                            Else
                                newRssItemSerie.attribute1_Value = ""
                            End If
                        End If

                        If IsNothing(node.<attribute2>.Value) Then
                            If node.<attribute2>.Value <> "" Then
                                newRssItemSerie.attribute2_Value = node.<attribute2>.Value
                            Else
                                newRssItemSerie.attribute2_Value = ""
                            End If
                        Else
                            If node.<attribute2>.Value <> "" Then
                                newRssItemSerie.attribute2_Value = node.<attribute2>.Value
                            Else
                                newRssItemSerie.attribute2_Value = ""
                            End If
                        End If

                        If IsNothing(node.<dateReceived>.Value) Then
                            If node.<dateReceived>.Value <> "" Then
                                newRssItemSerie.dateReceived = node.<dateReceived>.Value
                            Else
                                newRssItemSerie.dateReceived = ""
                            End If
                        Else
                            If node.<dateReceived>.Value <> "" Then
                                newRssItemSerie.dateReceived = node.<dateReceived>.Value
                            Else
                                newRssItemSerie.dateReceived = ""
                            End If
                        End If


                    End If
                    ' Items keep the file's order in the list, so later writes keep the same
                    ' oldest-first order.
                    rssItemsList.Add(newRssItemSerie)
                    frm_main.lb_rssSeries.Items.Insert(0, newRssItemSerie.dateReceived + " > " + newRssItemSerie.elementToMatchValue)
                Next
                ' The reader is closed on both the success and the error path.
                reader.Close()
            Catch ex As Exception
                reader.Close()
                showError("inLoadRssSeries", ex)
            End Try

        End If

    End Sub

End Module
