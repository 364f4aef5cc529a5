' Clears stored browsing and mail data for Internet Explorer, Chrome, Firefox, Thunderbird, Opera
' and Safari, based on checkboxes on the Settings form. DeleteInternetFiles handles one program at
' a time, in a fixed order, with each program in its own Try block. Each block checks its checkbox
' and a non-empty path from a helper such as GetChromeCache. It then calls that program's clean-up
' routines and advances ProgressBar1 one step. For Firefox, Thunderbird and Opera, the user is
' first asked whether to end the program if it is running. Errors are added to the shared
' errormessage text and shown in Crash_Box, and the next block still runs.
Imports Microsoft.VisualBasic
Imports Functiod.Cache
Imports Functiod.removal

Public Class Delete

    ''' <summary>
    ''' Each caught exception adds a new line with a tag and the full exception text. This method
    ''' never clears the field, so text from earlier runs stays in it.
    ''' </summary>
    Public Shared errormessage As String

    'INTERNET EXPLORER
    Shared Function DeleteInternetFiles(ByVal lstCleaner As ListView, ByVal lblScanStatus As Label, ByVal ProgressBar1 As ProgressBar)
        ' Clears the progress bar and result list at the start, so each run begins at zero with an
        ' empty list.
        ProgressBar1.Value = 0
        lstCleaner.Items.Clear()

        Try

            ' InStr returns the match position, or 0 if there is no match. The Integer results are
            ' combined with Or, so any nonzero value counts as True. For "microsoft windows 7
            ' professional", InStr returns 11 for "windows 7", and 11 Or 0 = 11, which is True.
            ' Any other OS name gives 0 Or 0 = 0. The Else branch is empty, so on those systems
            ' this block does nothing.
            Dim vistaOr7 As Boolean = InStr(LCase(My.Computer.Info.OSFullName), "windows 7") Or InStr(LCase(My.Computer.Info.OSFullName), "vista")

            If vistaOr7 Then

                lblScanStatus.Text = "Status: Removing Internet Explorer Items..."

                ' Shell does not wait by default, so both commands start without waiting for the
                ' previous one to finish.
                Shell("RunDll32.exe InetCpl.cpl,ClearMyTracksByProcess 255", AppWinStyle.MinimizedFocus)
                Shell("RunDll32.exe InetCpl.cpl,ClearMyTracksByProcess 8", AppWinStyle.MinimizedFocus)

            Else


            End If
        Catch ex As Exception
            ' After the modal dialog closes, the method goes on to the Chrome block, so one
            ' failure does not stop the other programs.
            errormessage = errormessage & vbNewLine & "Error Occurred at IE HIs ( 909 or 293 or 345 )" & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'CHROME
        Try


            ' And does not short-circuit, so GetChromeCache is called even when the box is
            ' unticked. Chrome has no running-process check, unlike Firefox, Thunderbird and
            ' Opera.
            If (My.Forms.Settings.chkChrom.Checked = True And Not (GetChromeCache() = "")) Then

                lblScanStatus.Text = "Status : Cleaning Chrome Items..."

                'Chrome stuff
                ChromeCache()
                Chromeothers()

                ' The bar only moves when a block actually cleans, so the final position depends
                ' on how many programs were cleaned.
                ProgressBar1.PerformStep()

            End If


        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at Chrm Itms ( 909 or 454 or 293 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Firefox
        Try

            Dim answer As MsgBoxResult

            ' A prompt appears only when Firefox is running and its box is ticked. Every other
            ' case goes to the Else branch, which cleans without asking.
            If My.Forms.Main.ProcessRunning("firefox") = 1 And My.Forms.Settings.chkFF.Checked Then

                answer = MsgBox("Firefox files cannot be deleted because firefox is running" & vbNewLine & "Do you want me to close Firefox for you ? ", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Information")

                If answer = MsgBoxResult.Yes Then

                    Processes.Processos.EndFirefox()

                    ' The checkbox is already known to be ticked on this path, so the real test
                    ' here is whether GetFirefoxCache returns a non-empty path after Firefox has
                    ' been ended.
                    If (My.Forms.Settings.chkFF.Checked = True And Not (GetFirefoxCache() = "")) Then

                        lblScanStatus.Text = "Status : Cleaning Firefox Items..."

                        'Firefox stuff
                        FirefoxCache()
                        lblScanStatus.Text = "Status : Removing Firefox Jump list items..."
                        FirefoxJmpLst()
                        lblScanStatus.Text = "Status : Removing Firefox Miscillaneous items..."
                        FirefoxMiscil()

                        ProgressBar1.PerformStep()

                    End If


                Else

                    ' Choosing No skips Firefox for this run only; nothing is cleaned.
                    lblScanStatus.Text = "Status : Skipping Firefox Items..."

                End If


            Else


                ' This branch covers Firefox not running, or its box being unticked. The checkbox
                ' test here keeps an unticked Firefox from being cleaned.
                If (My.Forms.Settings.chkFF.Checked = True And Not (GetFirefoxCache() = "")) Then

                    lblScanStatus.Text = "Status : Cleaning Firefox Items..."

                    'Firefox stuff
                    FirefoxCache()
                    lblScanStatus.Text = "Status : Removing Firefox Jump list items..."
                    FirefoxJmpLst()
                    lblScanStatus.Text = "Status : Removing Firefox Miscillaneous items..."
                    FirefoxMiscil()

                    ProgressBar1.PerformStep()

                End If

            End If

        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at FreFx ( 909 or 454 or 293 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Thunderbrd
        Try


            '----------------------------------------------------------------------'
            '                                                                      '
            '                    Thunderbird Delete Code...                        '
            '                                                                      '
            '-----------------------------------------------------------------------'

            If (My.Forms.Main.ProcessRunning("thunderbird") = 1 And My.Forms.Settings.chkThunderbrd.Checked) Then

                Dim answer As MsgBoxResult

                answer = MsgBox("Thunderbird Files Cannot be deleted while it is Running" & vbNewLine & "Do you want me to close thunderbird for you ? ", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Information")

                If answer = MsgBoxResult.Yes Then

                    Processes.Processos.EndThunderbird()

                    ' After ending Thunderbird, this path checks only the checkbox. The Else
                    ' branch also needs GetThunderbirdCache to be non-empty.
                    If (My.Forms.Settings.chkThunderbrd.Checked) Then

                        lblScanStatus.Text = "Status : Cleaning Thunderbird Cache..."
                        Thunderbird.ThunderbirdCache()
                        lblScanStatus.Text = "Status : Cleaning Thunderbird Items..."
                        Thunderbird.ThunderbirdSes()

                        ProgressBar1.PerformStep()

                    End If


                Else

                    lblScanStatus.Text = "Status : Skipping Thunderbird Items..."

                End If


            Else

                ' Cache first, then sessions, matching the order of the prompted path above.
                If (My.Forms.Settings.chkThunderbrd.Checked And GetThunderbirdCache() <> "") Then

                    lblScanStatus.Text = "Status : Cleaning Thunderbird Cache..."
                    Thunderbird.ThunderbirdCache()
                    lblScanStatus.Text = "Status : Cleaning Thunderbird Items..."
                    Thunderbird.ThunderbirdSes()

                    ProgressBar1.PerformStep()

                End If
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at ThBrdCac or ThBrdSes ( 404 or 909 or 293 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try


        'Internet explorer cookie

        Try

            ' This block depends only on GetIECookies returning a path, not on chkIE. The IE block
            ' below calls IECookies again when chkIE is ticked.
            If GetIECookies() <> "" Then

                IECookies()

            End If

        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at IntEx ( 909 or 293 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Internet EXPlorer others

        Try



            ' Needs the IE box ticked and a non-empty path from GetInternetFiles. The cookie path
            ' alone does not enable this block.
            If (My.Forms.Settings.chkIE.Checked = True And Not (GetInternetFiles() = "")) Then

                lblScanStatus.Text = "Status : Cleaning Internet Explorer Items..."

                'Internet Explorer stuff
                InternetFiles()

                IECookies()

                ContentIE5()

                IEFeedsCache()

                IEDtBse()


                ProgressBar1.PerformStep()

            End If

        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at IntFls ( 909 or 293 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Opera
        Try

            '----------------------------------------------------------------------'
            '                                                                      '
            '                    Opera Delete Code...                              '
            '                                                                      '
            '-----------------------------------------------------------------------'

            If (My.Forms.Main.ProcessRunning("opera") = 1 And My.Forms.Settings.chkOpra.Checked) Then

                Dim answer As MsgBoxResult
                answer = MsgBox("Opera files cannot be deleted because opera is running" & vbNewLine & "Do you want me to close opera for you ?", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Information")

                If answer = MsgBoxResult.Yes Then

                    ' On this Yes path, Opera is ended but none of the Opera routines run. Opera
                    ' items are cleaned only through the Else branch on a later pass.
                    Processes.Processos.EndOpera()

                Else

                    lblScanStatus.Text = "Status : Skipping Opera items..."

                End If

            Else


                ' Each Opera routine gets its own status text first, so the label shows which
                ' stage failed if the Catch is reached.
                If (My.Forms.Settings.chkOpra.Checked And Not (GetOperaCache() = "")) Then

                    lblScanStatus.Text = "Status : Cleaning Opera Items..."

                    ' Opera stuff
                    Opera.OperaCache()

                    lblScanStatus.Text = "Status : Cleaning Opera Sessions..."
                    Opera.OperaSessions()

                    lblScanStatus.Text = "Status : Cleaning Opera Cache..."
                    Opera.OperaCachVps()

                    lblScanStatus.Text = "Status : Cleaning Opera Icon Cache..."
                    Opera.OperaIconCache()

                    lblScanStatus.Text = "Status : Cleaning Opera Cache..."
                    Opera.OperaOpCache()

                    lblScanStatus.Text = "Status : Cleaning Opera Jump list icon cache..."


                    Opera.OperaJmpLstIcnCache()

                    lblScanStatus.Text = "Status : Cleaning Opera Typed History..."
                    Opera.OperaTypedHstry()

                    lblScanStatus.Text = "Status : Cleaning Opera Others..."
                    Opera.OperaOthers()

                    ProgressBar1.PerformStep()

                End If

            End If
        Catch ex As Exception
            ' The Safari block still runs after an Opera failure.
            errormessage = errormessage & vbNewLine & "Error Occurred at OPra Cac ( 909 or 293 or 555 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try

        'Safari
        Try


            ' Safari has no running-process check. Cache, history, web previews, other files and
            ' cookies are cleared in that order.
            If (My.Forms.Settings.chkSafri.Checked = True And GetSafariCache() <> "") Then

                lblScanStatus.Text = "Status : Cleaning Safari cache..."
                'safari stuff
                SafariCache()

                lblScanStatus.Text = "Status : Cleaning Safari History..."
                safarihistory()

                lblScanStatus.Text = "Status : Cleaning Safari Web Previews..."
                SafariWebPre()

                lblScanStatus.Text = "Status : Cleaning Safari Other Files..."
                SafariOthers()

                lblScanStatus.Text = "Status : Cleaning Safari Cookies..."
                SafariCookies()


                ProgressBar1.PerformStep()

            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at SFri Cac, HStry, WBPrvws ( 909 or 293 or 546 or 345 ) " & ex.ToString
            Crash_Box.ShowDialog()
        End Try
        ' The bar is set to 100 no matter how many steps ran, so the UI always shows completion,
        ' even if every block was skipped or failed.
        ProgressBar1.Value = 100
        lblScanStatus.Text = "Status: Removal Complete"
        ' The summary lines are added after all blocks, whatever happened in each one. The last
        ' line warns that files still in use may not have been removed.
        lstCleaner.Items.Add("Deleting Complete")
        lstCleaner.Items.Add("- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -")
        lstCleaner.Items.Add("Cleaning Complete but some files may be not deleted this is due to the file is used by other program")

    End Function

End Class
