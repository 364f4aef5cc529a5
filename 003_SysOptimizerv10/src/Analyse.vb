' Builds a list of files that can be cleaned by walking a fixed sequence of Internet Explorer,
' Chrome, Firefox, Thunderbird, Opera, Safari, application and Windows locations, and filling two
' ListViews with what it finds. ScanForItem first resets the counters held in retrieval, then runs
' a chain of independent Try blocks. Each block is gated by Settings checkboxes and a non-empty
' path from Cache, SoftCache, WindowsItems or windowsfolders, and hands the matching ListView to a
' retrieval routine that adds the rows. A failing block appends to the shared errormessage and
' shows Crash_Box, and the scan then carries on with the next block. For Firefox, Thunderbird and
' Opera, the user is asked whether the running browser should be closed through Processos before
' its files are read.
Imports Functiod
Imports Processes

Public Class Analyse
    ''' <summary>
    ''' Collects the error text from every failed scan block. Nothing in this class clears it, so
    ''' each new scan appends to whatever earlier scans left behind.
    ''' </summary>
    Public Shared errormessage As String

    ''' <summary>
    ''' Runs the whole scan on the calling thread and reports progress only through Progressbar1 and
    ''' lblScanStatus. Browser, IE and Safari items go to lstCleaner, while temp, prefetch, log,
    ''' Windows and most application items go to lstCleanerOtherfls. The real results are the two
    ''' lists and the retrieval counters, not the return value.
    ''' </summary>
    Public Shared Function ScanForItem(lstCleaner As ListView, Progressbar1 As ProgressBar, lstCleanerOtherfls As ListView, lblScanStatus As Label) As Object
        ' Both lists are emptied and all four totals are zeroed, so a repeated scan does not add
        ' its items and sizes on top of the previous run.
        lstCleaner.Items.Clear()
        lstCleanerOtherfls.Items.Clear()
        ' count and sized appear to track lstCleaner, and countother and sizedother the
        ' other-files list. They are reset here on the assumption that the retrieval routines add
        ' to them as they insert rows.
        retrieval.count = 0
        retrieval.countother = 0
        retrieval.sized = 0
        retrieval.sizedother = 0
        Progressbar1.Value = 0
        ' When the crashbox flag is already set, the crash dialog is shown modally before any
        ' scanning starts, and the scan continues once it is closed.
        If SpecialFoldersandDrives.crashbox = True Then
            Crash_Box.ShowDialog()
        End If
        'IntrntFls( 404 or 405 or 201)
        Try
            ' VB's And does not short-circuit, so both cache path getters run even when the IE box
            ' is unchecked. An exception from either one lands in this block's Catch regardless of
            ' the setting.
            If Settings.chkIE.Checked = True And Cache.GetInternetFiles <> "" And Cache.GetIEFiles <> "" Then
                lblScanStatus.Text = "Status : Scanning Internet Files..."
                ' The three IE retrieval calls share one status text. The progress bar is not
                ' moved here, so it stays at 0 until the IE database block sets it to 10.
                retrieval.InternetFiles(lstCleaner)
                retrieval.InternetExFiles(lstCleaner)
                retrieval.GetIECookies(lstCleaner)
            End If
        Catch ex As Exception
            ' Each Catch adds a newline, the block's tag text and the full exception, including
            ' its stack, to errormessage. It then shows Crash_Box modally, and after the dialog
            ' closes the next block runs.
            errormessage = errormessage + vbNewLine + "Error Occurred at : IntrntFls ( 404 or 405 or 201) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'IEDt( 404 or 405 or 201 )
        Try
            ' This reuses chkIE, so turning off that one box skips this block, the internet-files
            ' block above and the feeds-cache block below.
            If Settings.chkIE.Checked = True And Cache.GetIEDtBses <> "" Then
                lblScanStatus.Text = "Status : Scanning IE Dtbs..."
                retrieval.IEDtBs(lstCleaner)
                Progressbar1.Value = 10
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : IEDt ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'TmpFldr
        Try
            ' Temp files go to the other-files list.
            If retrieval.GetTempDirectory() <> "" Then
                lblScanStatus.Text = "Status : Scanning Temp Directory..."
                retrieval.TempFiles(lstCleanerOtherfls)
                Progressbar1.Value = 15
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : TmpFldr " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'TmpWnDir ( 404 or 405 or 201 )
        Try
            ' This block is also ungated by any setting. The same GetTempFilesWindows check
            ' returns near the end of the scan to collect folders instead of files.
            If Cache.GetTempFilesWindows() <> "" Then
                lblScanStatus.Text = "Status : Scanning Temp Directory in Windows Folder..."
                retrieval.GetTempDirWind(lstCleanerOtherfls)
                Progressbar1.Value = 30
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : TmpWnDir ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'IEContIE5( 404 or 405 or 208 )
        Try
            ' The IE5 content scan depends only on the path and not on chkIE, so it still runs
            ' when IE cleaning is switched off.
            If Cache.GetIEFilesContentIE5() <> "" Then
                lblScanStatus.Text = "Status : Scanning Internet Explorer Items..."
                retrieval.GetContentIE5(lstCleaner)
                Progressbar1.Value = 33
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : IEContIE5 ( 404 or 405 or 208 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'IEFeedsCach ( 404 or 405  or 208 )

        Try
            ' The operands are written in the opposite order to the other IE blocks. Because And
            ' evaluates both sides anyway, the order changes nothing.
            If Cache.GetIEFeedsCache <> "" And Settings.chkIE.Checked = True Then
                lblScanStatus.Text = "Status : Scanning Internet Explorer Feeds Cache..."
                retrieval.IEFeedsCache(lstCleaner)
                Progressbar1.Value = 34
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : IEFeedsCach ( 404 or 405 or 208 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Chrm Cac ( 404 or 405 or 208 )
        Try
            ' The cache call and the "others" call sit in one Try block. If ChromeCache throws,
            ' ChromeOthers is skipped and the bar stays at 34, so the next block that succeeds
            ' jumps it forward, for example 34 to 45 when Notepad++ is found.
            If Settings.chkChrom.Checked = True And Cache.GetChromeCache() <> "" Then
                lblScanStatus.Text = "Status : Scanning Chrome Cache..."
                retrieval.ChromeCache(lstCleaner)
                Progressbar1.Value = 35
                retrieval.ChromeOthers(lstCleaner)
                Progressbar1.Value = 40
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : Chrm Cac ( 404 or 405 or 208 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'Error Occurred at NotePdPlsPls ( 404 or 405 or 222 )
        Try
            ' Notepad++ session files count as other files, so they go to lstCleanerOtherfls
            ' rather than the browser list.
            If Settings.chkntepdplspls.Checked = True And SoftCache.NotepadplusplusSes <> "" Then
                lblScanStatus.Text = "Status : Scanning Notepad Plus Plus Files..."
                retrieval.SoftwareCac.NotepadPlusPlus(lstCleanerOtherfls)
                Progressbar1.Value = 45
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at NotePdPlsPls ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'FrFx Cac ( 404 or 405 or 209 )
        Try
            ' ProcessRunning is compared with 1. Any other return value is treated as "not
            ' running" and falls through to the ElseIf.
            If Main.ProcessRunning("firefox") = 1 And Settings.chkFF.Checked = True Then
                ' Critical and Question are added together as style flags with YesNo, and the
                ' dialog blocks the scan until the user answers.
                Dim result = MsgBox("Firefox files cannot be scanned because firefox is running" + vbNewLine + "Do you want me to close Firefox for you ? ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information")
                If result = MsgBoxResult.Yes Then
                    ' Firefox is ended before any of its files are read. The scan then re-checks
                    ' chkFF and the cache path before calling the three Firefox routines.
                    Processos.EndFirefox()
                    If Settings.chkFF.Checked = True And Cache.GetFirefoxCache <> "" Then
                        lblScanStatus.Text = "Status : Scanning Firefox Cache..."
                        retrieval.Firefox.FirefoxCache(lstCleaner)
                        Progressbar1.Value = 50
                        lblScanStatus.Text = "Status : Scanning Firefox jumplist icon..."
                        retrieval.Firefox.FirefoxJmpLstIcons(lstCleaner)
                        Progressbar1.Value = 55
                        lblScanStatus.Text = "Status : Scanning Firefox Files..."
                        retrieval.Firefox.FirefoxMiscillaneous(lstCleaner)
                        Progressbar1.Value = 60

                    End If
                ElseIf result = MsgBoxResult.No Then
                    lblScanStatus.Text = "Status : Skipping Firefox Items..."
                Else
                    errormessage = errormessage + vbNewLine + "Something happened contact product manuacturer"
                    Crash_Box.ShowDialog()
                End If
            ElseIf Settings.chkFF.Checked = True And Cache.GetFirefoxCache <> "" Then
                lblScanStatus.Text = "Status : Scanning Firefox Cache..."
                retrieval.Firefox.FirefoxCache(lstCleaner)
                lblScanStatus.Text = "Status : Scanning Firefox jumplist icon..."
                retrieval.Firefox.FirefoxJmpLstIcons(lstCleaner)
                lblScanStatus.Text = "Status : Scanning Firefox Files..."
                retrieval.Firefox.FirefoxMiscillaneous(lstCleaner)
                Progressbar1.Value = 60
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : FrFx Cac ( 404 or 405 or 209 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'Error Occurred at ThBrd Cac or ses ( 404 or 405 or 213 )
        Try
            ' This follows the same prompt-then-close pattern as Firefox. Cache and session scans
            ' are checked separately, so a missing cache path does not stop the session scan.
            If Main.ProcessRunning("thunderbird") = 1 And Settings.chkThunderbrd.Checked = True Then
                Dim result = MsgBox("Thunderbird Files Cannot be scanned while it is Running" + vbNewLine + "Do you want me to close thunderbird for you ? ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information")
                If result = MsgBoxResult.Yes Then
                    Processos.EndThunderbird()
                    If Settings.chkThunderbrd.Checked = True And Cache.GetThunderbirdCache() <> "" Then
                        lblScanStatus.Text = "Status : Scanning Thunderbird Cache..."
                        retrieval.Thunderbird.ThunderbirdCache(lstCleaner)
                        Progressbar1.Value = 63
                    End If
                    ' No checkbox is tested here because the outer If already required
                    ' chkThunderbrd to be checked to reach this branch.
                    If Cache.GetThunderbirdSes() <> "" Then
                        lblScanStatus.Text = "Status : Scanning Thunderbird Items..."
                        retrieval.Thunderbird.GetThunderbirdSes(lstCleaner)
                        Progressbar1.Value = 64
                    End If
                Else
                    lblScanStatus.Text = "Status : Skipping Thunderbird Cache..."
                End If
            Else
                ' When Thunderbird is not running, both parts are gated by the checkbox and their
                ' own path, so either can run alone. This sets the bar to 63, then 64.
                If Settings.chkThunderbrd.Checked = True And Cache.GetThunderbirdCache() <> "" Then
                    lblScanStatus.Text = "Status : Scanning Thunderbird Cache..."
                    retrieval.Thunderbird.ThunderbirdCache(lstCleaner)
                    Progressbar1.Value = 63
                End If
                If Cache.GetThunderbirdSes() <> "" And Settings.chkThunderbrd.Checked = True Then
                    lblScanStatus.Text = "Status : Scanning Thunderbird Items..."
                    retrieval.Thunderbird.GetThunderbirdSes(lstCleaner)
                    Progressbar1.Value = 64
                End If
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at ThBrd Cac or ses ( 404 or 405 or 213 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'Error Occurred at OPr Cac ( 404 or 405 or 213 )
        Try
            ' Opera gets the same close-or-skip prompt. Both branches call the same eight
            ' retrieval routines in the same order, and only the last step moves the bar, to 65.
            If Main.ProcessRunning("opera") = 1 And Settings.chkOpra.Checked = True Then
                Dim result = MsgBox("Opera files cannot be scanned because opera is running" + vbNewLine + "Do you want me to close opera for you ?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information")
                If result = MsgBoxResult.Yes Then
                    Processos.EndOpera()
                    If Settings.chkOpra.Checked = True And Cache.GetOperaCache() <> "" Then
                        lblScanStatus.Text = "Status : Scanning Opera Cache..."
                        retrieval.Opera.OperaCache(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera Sessions..."
                        ' Every Opera routine after OperaCache runs only if GetOperaCache is
                        ' non-empty, even though each one reads its own kind of item.
                        retrieval.Opera.Operasessions(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera Cache..."
                        retrieval.Opera.OperaCacheVps(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera op cache..."
                        retrieval.Opera.OperaOpCache(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera icon cache..."
                        retrieval.Opera.OperaIconCache(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera jumplist icon cache..."
                        retrieval.Opera.OperaJmpLstIcnCache(lstCleaner)
                        lblScanStatus.Text = "Status : Scanning Opera typed history..."
                        retrieval.Opera.OperaTypedHstry(lstCleaner)
                        ' OperaOthers runs without its own status text, so the label still shows
                        ' the typed-history message while it works.
                        retrieval.Opera.OperaOthers(lstCleaner)
                        Progressbar1.Value = 65
                    End If
                Else
                    lblScanStatus.Text = "Status : Skipping Opera Files"
                End If
            Else
                ' This is the not-running path. It must be kept in step with the Yes path above if
                ' the set of Opera scans changes.
                If Settings.chkOpra.Checked = True And Cache.GetOperaCache() <> "" Then
                    lblScanStatus.Text = "Status : Scanning Opera Cache..."
                    retrieval.Opera.OperaCache(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera Sessions..."
                    retrieval.Opera.Operasessions(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera Cache..."
                    retrieval.Opera.OperaCacheVps(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera op cache..."
                    retrieval.Opera.OperaOpCache(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera icon cache..."
                    retrieval.Opera.OperaIconCache(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera jumplist icon cache..."
                    retrieval.Opera.OperaJmpLstIcnCache(lstCleaner)
                    lblScanStatus.Text = "Status : Scanning Opera typed history..."
                    retrieval.Opera.OperaTypedHstry(lstCleaner)
                    retrieval.Opera.OperaOthers(lstCleaner)
                    Progressbar1.Value = 65
                End If
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at OPr Cac ( 404 or 405 or 213 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'PreFls ( 404 or 405 or 234 )
        Try
            ' The prefetch check comes from windowsfolders, while the scan itself goes through
            ' retrieval.WindowsItems. Prefetch entries go to the other-files list.
            If Settings.chkPreFetch.Checked = True And windowsfolders.GetOldPrefetchData() <> "" Then
                lblScanStatus.Text = "Status : Scanning Prefetch Data Files..."
                retrieval.WindowsItems.GetPrefetchData(lstCleanerOtherfls)
                Progressbar1.Value = 68
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : PreFls ( 404 or 405 or 234 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFri Cac ( 404 or 405 or 213 )
        Try
            ' This is the first of six Safari blocks. Each one re-tests chkSafri and its own path,
            ' so one failing Safari step does not stop the others.
            If Settings.chkSafri.Checked = True And Cache.GetSafariCache() <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Cache..."
                retrieval.GetSafariCache(lstCleaner)
                Progressbar1.Value = 75
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFri Cac ( 404 or 405 or 213 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'IDM ( 404 or 405 or 222 )
        Try
            ' The IDM block sits between two Safari blocks. Progress still rises in order, from 75
            ' to 78 to 80.
            If SoftCache.GetIDM() <> "" And Settings.chkIDM.Checked = True Then
                lblScanStatus.Text = "Status : Scanning IDM..."
                retrieval.SoftwareCac.IDM(lstCleanerOtherfls)
                Progressbar1.Value = 78
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occured at : IDM ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFHs ( 404 or 405 or 201 )
        Try
            ' Safari history has its own path getter, while cookies, other history, last session
            ' and top sites all share GetSafariOthers below.
            If Settings.chkSafri.Checked = True And Cache.GetSafariHistory <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari History..."
                retrieval.safarihistory(lstCleaner)
                Progressbar1.Value = 80
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFHs ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFCks ( 404 or 405 or 201 )
        Try
            ' The cookies, history-others, last-session and top-sites blocks have the same
            ' condition. If GetSafariOthers is empty, all four are skipped and the bar holds at 80
            ' or 75.
            If Settings.chkSafri.Checked = True And Cache.GetSafariOthers <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Cookies..."
                retrieval.GetSafariCookies(lstCleaner)
                Progressbar1.Value = 81
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at SFCks ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFHstOth ( 404 or 405 or 201 )
        Try
            If Settings.chkSafri.Checked = True And Cache.GetSafariOthers <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Other Items..."
                retrieval.GetSafariHistOthers(lstCleaner)
                Progressbar1.Value = 82
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFHstOth ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFLstSess ( 404 or 405 or 201 )
        Try
            If Settings.chkSafri.Checked = True And Cache.GetSafariOthers <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Last Sessions..."
                retrieval.GetSafariLastSession(lstCleaner)
                Progressbar1.Value = 83
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFLstSess ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFTpSites ( 404 or 405 or 201 )
        Try
            If Settings.chkSafri.Checked = True And Cache.GetSafariOthers <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Top Sites..."
                retrieval.GetSafariTopSts(lstCleaner)
                Progressbar1.Value = 84
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFTpSites ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'SFWPs ( 404 or 405 or 201 )
        Try
            ' Web page previews use a separate path getter, so they can still be scanned when
            ' GetSafariOthers is empty.
            If Settings.chkSafri.Checked = True And Cache.GetSafariWebpagePreviews <> "" Then
                lblScanStatus.Text = "Status : Scanning Safari Web Previews..."
                retrieval.safariwebpagepre(lstCleaner)
                Progressbar1.Value = 85
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : SFWPs ( 404 or 405 or 201 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'FlshPlyrCac ( 404 or 405 or 222 )
        Try
            ' Flash Player cache items go to lstCleanerOtherfls with the other application data.
            If Settings.chkFlshplr.Checked = True And SoftCache.FlashCache() <> "" Then
                lblScanStatus.Text = "Status : Scanning Flash Player Cache..."
                retrieval.SoftwareCac.FlashPlayerCac(lstCleanerOtherfls)
                Progressbar1.Value = 88
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : FlshPlyrCac ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'LgFls( 404 or 405 or 201 )
        Try
            ' This block sets no status text, so the label keeps showing the Flash message while
            ' log files are gathered.
            If Settings.ChkLog.Checked = True And WindowsItems.GetWindowsLog <> "" Then
                retrieval.WindowsItems.GetLogFiles(lstCleanerOtherfls)
                Progressbar1.Value = 90
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at LgFls( 404 or 405 or 201 )" + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'EvrNtLgs ( 404 or 405 or 222 )
        Try
            ' Evernote logs are gated by chkeverntitms and their SoftCache path, and set the bar
            ' to 91.
            If Settings.chkeverntitms.Checked = True And SoftCache.EvernoteLogs <> "" Then
                lblScanStatus.Text = "Status : Scanning Evernote Files..."
                retrieval.SoftwareCac.EvernoteLogs(lstCleanerOtherfls)
                Progressbar1.Value = 91
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at EvrNtLgs ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'UTrrOldFls ( 404 or 405 or 222 )
        Try
            ' The uTorrent scan also leaves the status label unchanged and moves the bar to 92
            ' only if the call returns normally.
            If Settings.chkUtrrnt.Checked = True And SoftCache.UTrrntOldFls <> "" Then
                retrieval.SoftwareCac.GetUtrrntOldFls(lstCleanerOtherfls)
                Progressbar1.Value = 92
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at UTrrOldFls ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'OffRec ( 404 or 405 or 222 )
        Try
            ' Office recent items depend on chkOffRec and the OfficeRecent path, and they join the
            ' other-files list.
            If SoftCache.OfficeRecent <> "" And Settings.chkOffRec.Checked = True Then
                retrieval.SoftwareCac.OfficeRecent(lstCleanerOtherfls)
                Progressbar1.Value = 93
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at OffRec ( 404 or 405 or 222 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'TmpWndDr ( 404 or 405 or 201 )
        Try
            ' This is the second use of GetTempFilesWindows. The earlier block called
            ' GetTempDirWindDir's file counterpart, while this one collects the subfolders of the
            ' Windows temp folder, again with no Settings gate.
            If Cache.GetTempFilesWindows() <> "" Then
                lblScanStatus.Text = "Status : Scanning Folders in Windows Temp Folder..."
                retrieval.GetTempDirWindDir(lstCleanerOtherfls)
                Progressbar1.Value = 94
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : TmpWndDr ( 404 or 405 or 201 )" + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'WER ( 404 or 405 or 234 )
        Try
            ' The two WER routines run one after the other inside one Try. An exception in GetWER
            ' skips GetWER2, and the bar stays below 96.
            If Settings.chkWER.Checked = True And WindowsItems.WindowsErrorReporting <> "" Then
                lblScanStatus.Text = "Status : Scanning Windows Error Reporting..."
                retrieval.WindowsItems.GetWER(lstCleanerOtherfls)
                retrieval.WindowsItems.GetWER2(lstCleanerOtherfls)
                Progressbar1.Value = 96
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Ocurred at : WER ( 404 or 405 or 234 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'WEThumbCach ( 404 or 405 or 234 )
        Try
            ' Thumbnail cache results go to the other-files list and set the bar to 97.
            If Settings.chkThumbCach.Checked = True And WindowsItems.WEThumbCache <> "" Then
                lblScanStatus.Text = "Status : Scanning Thumbnail Cache..."
                retrieval.WindowsItems.GetThumbCache(lstCleanerOtherfls)
                Progressbar1.Value = 97
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at WEThumbCache ( 404 or 405 or 234 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'WMPArtCac ( 404 or 405 or 234 )
        Try
            ' The Windows Media Player art cache is gated by chkWMPArtCac and its WindowsItems
            ' path, and sets the bar to 98.
            If Settings.chkWMPArtCac.Checked = True And WindowsItems.WindowsMediaPlayerArtCac() <> "" Then
                lblScanStatus.Text = "Status : Scanning Windows Media Player art Cache..."
                retrieval.WindowsItems.GetWindowsMediaPlayerArtCac(lstCleanerOtherfls)
                Progressbar1.Value = 98
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : WMPArtCac ( 404 or 405 or 234 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        'Error Occurred at : WinRec ( 404 or 405 or 234 )
        Try
            ' Recent items use the windowsfolders path check and the WindowsItems scan, and are
            ' the last optional block, at 99.
            If Settings.chkWindowsRecent.Checked = True And windowsfolders.WindowsRecent <> "" Then
                lblScanStatus.Text = "Status : Scanning Windows Recent Files..."
                retrieval.WindowsItems.GetRecentItems(lstCleanerOtherfls)
                Progressbar1.Value = 99
            End If
        Catch ex As Exception
            errormessage = errormessage + vbNewLine + "Error Occurred at : WinRec ( 404 or 405 or 234 ) " + ex.ToString
            Crash_Box.ShowDialog()
        End Try
        ' The bar is forced to 100 and "Scan Complete" is shown even when every block was skipped
        ' or failed. Failures can only be seen through errormessage and the crash dialogs.
        Progressbar1.Value = 100
        lblScanStatus.Text = "Status : Scan Complete"
        ' The declared Object result is always Nothing, so callers read the filled ListViews and
        ' the retrieval totals instead.
        Return Nothing
    End Function

End Class
