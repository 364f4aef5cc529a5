' Runs the clean-up for the "other files" category as one fixed sequence of independent steps:
' prefetch data, Windows logs, recent items, Evernote logs, Media Player art cache, recycle bin,
' error-reporting archives, IDM files, temp files, Office recent files, thumbnail cache, Notepad++
' sessions, Windows-folder temp files, Flash cache and uTorrent old files, then an optional
' winsock reset. Each step is gated by Settings checkboxes and by path lookups on windowsfolders,
' WindowsItems and SoftCache, does its deletion through removal, and advances the supplied
' progress bar. Failures are appended to the shared errormessage and shown through Crash_Box. The
' sequence then moves on to the next step.
Imports Functiod

Public Class DeleteOthFls

    ''' <summary>
    ''' Accumulates error text across steps and across calls; nothing here clears it, so Crash_Box
    ''' sees every earlier failure too.
    ''' </summary>
    Public Shared errormessage As String
    ''' <summary>
    ''' No return type is declared, so this returns Object and always gives Nothing. The caller's
    ''' controls are updated directly, on the calling thread.
    ''' </summary>
    Public Shared Function DeleteOtherFiles(ByVal ProgressBar1 As ProgressBar, ByVal lblScanStatus As Label, ByVal lstCleanerOtherFls As ListView)
        'progress bar value reset to 0'
        ProgressBar1.Value = 0

        ' These flags only hold the combined gate for their step; they are not reused afterwards.
        Dim checkprefetch As Boolean
        Dim checklogs As Boolean
        Dim checkRecItm As Boolean
#Region "DELETING PrefetchData"
        'DELETE PrefetchData FILES'
        Try
            ' VB's And does not short-circuit, so the prefetch path lookup runs even when the
            ' checkbox is off. Any exception it throws lands in this Catch.
            checkprefetch = Settings.chkPreFetch.Checked And windowsfolders.GetOldPrefetchData <> ""
            If checkprefetch = True Then
                lblScanStatus.Text = "Status : Removing Prefetch Data Files..."
                removal.WindowsFiles.PrefetchData()
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
                    ' ShowDialog is modal: the sequence pauses until the crash box is closed, then
                    ' continues with the next step rather than aborting.
                    errormessage = errormessage & vbNewLine & "Error Occurred at : PrefDat ( 404 or 1400 ) " & ex.ToString()
                    Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING WINDOWS LOGS FILES"
        'DELETE WINDOWS LOGS FILES'
        Try
            ' Both operands are always evaluated, as above. The step runs only when the box is
            ' checked and a log location was found.
            checklogs = Settings.ChkLog.Checked And WindowsItems.GetWindowsLog <> ""
            If checklogs = True Then
                lblScanStatus.Text = "Status : Removing Windows Log Files..."
                removal.WindowsFiles.LogFiles()
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at : WinLogs " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING WINDOWS RECENT ITEMS"
        Try
            ' The operand order is swapped compared with the other steps, but with
            ' non-short-circuit And this changes nothing.
            checkRecItm = windowsfolders.WindowsRecent <> "" And Settings.chkWindowsRecent.Checked
            If checkRecItm = True Then
                lblScanStatus.Text = "Status : Removing Windows Recent Items..."
                removal.WindowsFiles.RecentItems()
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at : RecItms ( 404 or 1408 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELTING EVERNOTE LOGS"
        Try
            ' Unlike the Windows steps, the Evernote step has no Settings checkbox. It runs
            ' whenever the path lookup returns a non-empty string.
            If SoftCache.EvernoteLogs <> "" Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing Evernote Logs..."
                '---- EXECUTE REMOVAL CMD ----'
                removal.SoftwareCac.EvernoteLogs()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at EvrNtLgs ( 404 or 133 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING WINDOWS MEDIA PLAYER ART CACHE"
        Try
            ' The art cache is skipped if its path is empty, even when the option is ticked.
            If WindowsItems.WindowsMediaPlayerArtCac <> "" And Settings.chkWMPArtCac.Checked Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing Windows Media Player Art Cache..."
                '---- EXECUTE REMOVAL CMD ----'
                removal.WindowsFiles.WMPArtCac()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at : WMPArtCac ( 404 or 1289 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING RECYCLE BIN ITEMS"
        Try
            ' The recycle-bin choice comes from the persisted string setting "1" rather than a
            ' form checkbox.
            If My.Settings.clsrecycle = "1" Then
                '---- START ----'
                lblScanStatus.Text = "Status: Removing Recycle bin Items..."
                '---- EMPTY RECYCLEBIN  ----'
                Main.EmptyRecycleBin()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at RCycleBn ( 404 or 1433 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING WINDOWS ERROR REPORTING ARCHIVES"
        Try
            ' Uses non-short-circuit And, so the WindowsErrorReporting lookup happens regardless
            ' of the checkbox.
            If Settings.chkWER.Checked And WindowsItems.WindowsErrorReporting <> "" Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing Windows Error Reporting Archives..."
                '---- EXECUTE REMOVAL CMD ----'
                removal.WindowsFiles.RemWER()
                ' Both removals share one progress step. If RemWER throws, RemWER2 is skipped
                ' because control jumps to the Catch.
                removal.WindowsFiles.RemWER2()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at RemWER ( 404 or 1234 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "REMOVING IDM FILES"
        ' The IDM step has no gate at all. It runs and steps the bar on every call.
        Try
            '---- START ----'
            lblScanStatus.Text = "Status : Removing IDM Files..."
            '---- EXECUTE REMOVAL CMD ----'
            removal.SoftwareCac.IDM()
            '---- END----'
            ProgressBar1.PerformStep()
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at IDM ( 404 or 233 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING TEMP FILES"
        ' The temp-file step also runs unconditionally.
        Try
            '---- START ----'
            lblScanStatus.Text = "Status: Removing Temp Files..."
            '---- EXECUTE REMOVAL CMD ----'
            removal.TempFiles()
            '---- END----'
            ProgressBar1.PerformStep()
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at TmpFls ( 404 or 133 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING MS OFFICE RECENT FILES"
        Try
            If SoftCache.OfficeRecent <> "" And Settings.chkOffRec.Checked Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing office recent files..."
                'EXECUTE REMOVAL CMD
                removal.SoftwareCac.RemOffRec()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at OffRec ( 404 or 204 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING THUMBNAIL CACHE"
        Try
            If Settings.chkThumbCach.Checked And WindowsItems.WEThumbCache <> "" Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing Thumbnail Cache..."
                'EXECUTE REMOVAL CMD
                removal.WindowsFiles.RemThumbCach()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at TMBCac ( 404 or 133 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING NOTEPADPLUSPLUS SESSIONS"
        Try
            If SoftCache.NotepadplusplusSes <> "" Then
                '---- START ----'
                lblScanStatus.Text = "Status : Removing Notepad Plus Plus Sessions..."
                'EXECUTE REMOVAL CMD
                removal.SoftwareCac.NotepadPlusPlus()
                '---- END----'
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at NotPdPluPlu ( 404 or 405 or 233 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "DELETING TEMP FILES IN WINDOWS FOLDER"
        ' The Windows-folder temp step runs unconditionally, like the other temp step.
        Try

            '---- START ----'
            lblScanStatus.Text = "Status: Removing Temp Files in Windows Folder..."
            '---- EXECUTE REMOVAL CMD ----'
            removal.TempFileWinDir()
            '---- END----'
            ProgressBar1.PerformStep()
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at TmpFlsWmdFld ( 404 or 133 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "REMOVE FLASH PLAYER CACHE"
        Try
            ' This step and the uTorrent step do not set lblScanStatus, so the label keeps the
            ' previous step's text while they run.
            If Settings.chkFlshplr.Checked And SoftCache.FlashCache <> "" Then
                '---- EXECUTE REMOVAL CMD ----'
                removal.SoftwareCac.RemFlshCac()
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occurred at RemFlsPlCac ( 404 or 2333 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "REMOVE UTORRENT OLD FILES"
        Try
            ' Skipped steps never call PerformStep, so the bar's position depends on how many
            ' gates passed. The final assignment compensates for that.
            If Settings.chkUtrrnt.Checked And SoftCache.UTrrntOldFls <> "" Then
                '---- EXECUTE REMOVAL CMD ----'
                removal.SoftwareCac.RemUtrrntOldFls()
                ProgressBar1.PerformStep()
            End If
        Catch ex As Exception
            errormessage = errormessage & vbNewLine & "Error Occured at RemUtrrntFls ( 404 vor 2333 ) " & ex.ToString()
            Crash_Box.ShowDialog()
        End Try
#End Region
#Region "WINSOCK RESET"
        ' The winsock block is gated only by this checkbox. Its Try covers just the Shell call,
        ' not the restart prompt.
        If Settings.CheckBox1.Checked Then
            Try
                ' Shell starts netsh without waiting for it to finish, so the restart prompt can
                ' appear while the reset is still running.
                Shell("netsh winsock reset")
            Catch ex As Exception
                errormessage = errormessage & vbNewLine & "Error Occurred at netsh winsock reset" & ex.ToString()
                Crash_Box.ShowDialog()
            End Try
            ' The prompt is shown even if the Shell call above failed and was reported.
            Dim msgboxresult = Functiod.DialogBoxes.yesno("You've just resetted the winsock catalog inorder to complete the reset please restart your system if you want to restart click yes if you manage to restart later click no ", "Restart Required", "FUNCTOID_MESSAGE_ICON_EXCLAMATION")
            If msgboxresult = MsgBoxResult.Yes Then
                Shell("shutdown -r")
            ElseIf msgboxresult = MsgBoxResult.No Then
                lblScanStatus.Text = "Status: Removal Complete - Restart Required"
            Else
                ' This branch handles any value other than Yes or No returned by
                ' DialogBoxes.yesno. It adds a note to the error log rather than restarting.
                errormessage = errormessage & vbNewLine & "Please contact the product manufacturer"
                Crash_Box.ShowDialog()
            End If
        End If

#End Region

        ' This overwrites any status set in the winsock branch, including "Restart Required".
        lblScanStatus.Text = "Status: Removal Complete"
        ' The scan results in the list are replaced by a fixed completion summary.
        lstCleanerOtherFls.Items.Clear()
        lstCleanerOtherFls.Items.Add("Deleting Complete")
        lstCleanerOtherFls.Items.Add("- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -")
        lstCleanerOtherFls.Items.Add("Cleaning Complete but some files may be not deleted this is due to the file is used by other program")
        ProgressBar1.PerformStep()

        ' Forces the bar to 100 however many steps ran. This assumes the bar's Maximum is at least
        ' 100, otherwise setting Value throws ArgumentOutOfRangeException, which is not caught
        ' here.
        ProgressBar1.Value = 100
        lblScanStatus.Text = "Status: Removal Complete"
        Return Nothing
    End Function
End Class
