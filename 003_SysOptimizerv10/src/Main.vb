' Main window of a system maintenance tool. It lists installed programs, running processes and
' services, and starts scan, clean and process-kill jobs by setting the shared progrMode and then
' showing the Progr form. On first show, Main_Shown fills the program list with a lister chosen by
' the OS bitness text, removes duplicates, sorts both lists, lists services, and may start a scan
' and a background update check depending on saved settings. Both list views sort through
' listviewitemcomparer, and column clicks toggle the order through the shared sortColumn. Panels
' and labels toggle which result list is visible.
Imports Functiod
Imports enumSoftware
Imports Processes
Imports Microsoft.Win32
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class Main
    ''' <summary>
    ''' Orders rows by the text of one subitem column using String.Compare, reversed when the list's
    ''' Sorting is Descending. Numbers compare as text, so "10" sorts before "9". A column index past
    ''' an item's subitems throws.
    ''' </summary>
    Public Class listviewitemcomparer
        Implements IComparer
        ''' <summary>
        ''' Index of the subitem compared; 0 is the item's own Text.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim returnVal As Integer = -1
            returnVal = [String].Compare(CType(x, ListViewItem).SubItems(col).Text, _
            CType(y, ListViewItem).SubItems(col).Text)
            ' The sort direction is read from the list that owns x, so the comparer itself holds
            ' no direction and a single instance serves both orders.
            If CType(x, ListViewItem).ListView.Sorting = SortOrder.Descending Then returnVal = -returnVal
            Return returnVal
        End Function
    End Class
#Region "Declarations"
    ''' <summary>
    ''' Job selector set just before each Progr.Show call. The values used in this file are 0
    ''' (scan), 1 (temp clean), 2 (clean), 3 (clean other files) and 5 (kill processes).
    ''' </summary>
    Public Shared progrMode As Integer = 0
    Private Declare Function SHEmptyRecycleBin Lib "shell32.dll" Alias "SHEmptyRecycleBinA" _
                                             (ByVal hWnd As Integer, _
                                             ByVal pszRootPath As String, _
                                             ByVal dwFlags As Integer) As Integer
    Private Declare Function SHUpdateRecycleBinIcon Lib "shell32.dll" () As Integer
    Private Const SHERB_NOCONFIRMATION As Integer = &H1
    Private Const SHERB_NOPROGRESSUI As Integer = &H2
    Private Const SHERB_NOSOUND As Integer = &H4
    ''' <summary>
    ''' Shared message text, set just before Crash_Box is shown.
    ''' </summary>
    Public Shared errormessage As String
    Public Shared sizeOnDisk As Object
#End Region
#Region "ExitToolStripMenuItem_Click"
    ''' <summary>
    ''' End stops the program at once, without the normal form closing sequence.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        End
    End Sub
#End Region
#Region "EmptyRecyleBin"
    ''' <summary>
    ''' An empty root path empties the bin on all drives (Mono cannot marshal Nothing here). No
    ''' confirmation or sound is requested, but the progress UI may still appear because
    ''' SHERB_NOPROGRESSUI is not passed.
    ''' </summary>
    Public Sub EmptyRecycleBin()
        SHEmptyRecycleBin(Me.Handle.ToInt32, _
                          "", _
                          SHERB_NOCONFIRMATION Or SHERB_NOSOUND)
        SHUpdateRecycleBinIcon()
    End Sub
#End Region
#Region "Functii"
    ''' <summary>
    ''' Returns how many processes have this name: the upper bound of the returned array plus one.
    ''' An empty array gives -1 + 1 = 0, and any exception also yields 0.
    ''' </summary>
    Public Function ProcessRunning(ByVal ProcessName As String) As Integer
        Dim Count As Integer
        Try
            Count = Process.GetProcessesByName(ProcessName).GetUpperBound(0) + 1
        Catch ex As Exception
            Count = 0
        End Try
        Return Count
    End Function
    ''' <summary>
    ''' Removes rows whose Text (first column only) repeats an earlier row, keeping the first
    ''' occurrence. Always returns False.
    ''' </summary>
    Public Function RemoveDuplicates(ByVal lstView As ListView) As Boolean
        Dim added, newItem As ListViewItem
        ' The outer loop walks backwards, so the rows after i already hold no duplicates among
        ' themselves. At most one of them can match row i, which is why the inner loop stops after
        ' a single removal. Example: A, A, A. At i=1, index 2 is removed. At i=0, index 1 is
        ' removed. The result is A.
        For i As Integer = lstView.Items.Count - 1 To 0 Step -1
            added = lstView.Items(i)

            ' The inner loop's upper bound is fixed when the loop starts, but the Exit For right
            ' after Remove keeps j from passing the shrunken end.
            For j As Integer = i + 1 To lstView.Items.Count - 1
                newItem = lstView.Items(j)

                If added.Text = newItem.Text Then
                    lstView.Items.Remove(newItem)
                    Exit For
                End If
            Next j
        Next i
        Return False


    End Function
#End Region
#Region "Perform Scan"
    ''' <summary>
    ''' Mode 0 is a scan. The size-on-disk label is made visible so that the scan result has
    ''' somewhere to show. The function returns Nothing.
    ''' </summary>
    Public Function PerformScan()
        progrMode = 0
        Progr.Show()
        lblSzonDsk.Visible = True
        Return Nothing
    End Function
#End Region
#Region "bttnScan_Click"
    Private Sub bttnScan_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
#End Region
    ''' <summary>
    ''' Hides the previous result's notice and tick before a new scan starts.
    ''' </summary>
    Private Sub ScanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ScanToolStripMenuItem.Click
        lblNotice.Visible = False
        picTick.Visible = False
        Me.PerformScan()
    End Sub
#Region "CleanTempFilesToolStripMenuItem_Click"
    ''' <summary>
    ''' Mode 1 is the temp-file clean, the same mode that Button1_Click and ToolStripButton7_Click
    ''' use.
    ''' </summary>
    Private Sub CleanTempFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CleanTempFilesToolStripMenuItem.Click
        progrMode = 1
        Progr.Show()
    End Sub
#End Region
#Region "Column sorting"
    ''' <summary>
    ''' The last clicked column, shared by both list views. -1 means no click yet, so the first
    ''' click always starts ascending. Because it is shared, clicking the same column index in the
    ''' other list counts as a repeat and flips the order.
    ''' </summary>
    Private sortColumn As Integer = -1

#Region "program column sorting"
    Private Sub ProgramsLvw_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ProgramsLvw.ColumnClick
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.
        ProgramsLvw.ListViewItemSorter = New listviewitemcomparer(e.Column)

        ' Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            ProgramsLvw.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If ProgramsLvw.Sorting = SortOrder.Ascending Then
                ProgramsLvw.Sorting = SortOrder.Descending
            Else
                ProgramsLvw.Sorting = SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort.
        ProgramsLvw.Sort()
    End Sub
#End Region
#Region "Processes column sorting"
    Private Sub lstProc_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.
        lstProc.ListViewItemSorter = New listviewitemcomparer(e.Column)

        ' Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            lstProc.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If lstProc.Sorting = SortOrder.Ascending Then
                lstProc.Sorting = SortOrder.Descending
            Else
                lstProc.Sorting = SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort.
        lstProc.Sort()
    End Sub
#End Region
#Region "Program Sort"
    ''' <summary>
    ''' Sorts the programs list on column 0. Callers set Sorting to None first, so this lands on
    ''' Ascending. If sortColumn was another column, that branch sets Ascending. If it was already
    ''' 0, None is not Ascending, so the toggle also yields Ascending.
    ''' </summary>
    Public Sub Sort()
        '*****To sort programs listview
        Dim e As New ColumnClickEventArgs(0)
        ProgramsLvw_ColumnClick(Nothing, e)
        '*****
    End Sub
#End Region
#Region "Process Sort"
    ''' <summary>
    ''' Same as Sort but for lstProc. Setting Sorting to None before calling it is what makes the
    ''' result ascending.
    ''' </summary>
    Public Sub sortproc()
        '***To sort processes
        Dim e As New ColumnClickEventArgs(0)
        lstProc_ColumnClick(Nothing, e)
        '****
    End Sub
#End Region
#End Region
#Region "Main_Load"
    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load


    End Sub
#End Region
#Region "ToolStripButton4_Click"
    ''' <summary>
    ''' Uninstalling needs a selection and a Yes answer. The bitness text picks the uninstaller. For
    ''' any value other than "32" or "64", the program list is reloaded instead of uninstalling
    ''' anything.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        If ProgramsLvw.SelectedItems.Count <> 0 Then

            Dim response As MsgBoxResult = MsgBox("Are you sure you want to uninstall this software ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If response = MsgBoxResult.Yes Then

                Dim bitness As Object = cpinfo.getOsBitness
                If (bitness) = ("32") Then

                    Softwares.UninstallSoftwares(ProgramsLvw)

                ElseIf (bitness = "64") Then

                    Softwares.UninstallSoftwares64bit(ProgramsLvw)

                Else

                    Softwares.GetInstalledPrograms(ProgramsLvw)

                End If
            End If
        Else
            MsgBox("Please select an item  to uninstall", MsgBoxStyle.Information, "Information")
        End If
    End Sub
#End Region
#Region "lstCleaner_DoubleClick"
    Private Sub lstCleaner_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstCleaner.DoubleClick
        For i As Integer = 0 To lstCleaner.SelectedItems.Count - 1
            Dim Selectedfile As String = lstCleaner.SelectedItems(i).Text
        Next
    End Sub
#End Region
#Region "OpenFilePathToolStripMenuItem_Click"
    Private Sub OpenFilePathToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenFilePathToolStripMenuItem.Click

        For i As Integer = 0 To lstCleaner.SelectedItems.Count - 1
            Dim Selectedfile As String = lstCleaner.SelectedItems(i).Text
            ' The file name at the end of the item text is removed to leave its folder. Example:
            ' "C:\Temp\a.tmp" becomes "C:\Temp\". Process.Start opens that folder through the
            ' shell.
            System.Diagnostics.Process.Start(Selectedfile.Remove(Selectedfile.Length - IO.Path.GetFileName(lstCleaner.SelectedItems(i).Text).Length))
        Next

    End Sub
#End Region
#Region "ToolStripMenuItem1_Click"
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click

        For i As Integer = 0 To lstCleanerOtherfls.SelectedItems.Count - 1
            Dim Selectedfile As String = lstCleanerOtherfls.SelectedItems(i).Text
            System.Diagnostics.Process.Start(Selectedfile.Remove(Selectedfile.Length - IO.Path.GetFileName(lstCleanerOtherfls.SelectedItems(i).Text).Length))
        Next
    End Sub
#End Region
    ''' <summary>
    ''' The open-path item is enabled only while a row is selected, so the click handler runs only
    ''' with a selection.
    ''' </summary>
    Private Sub CntMnStpLstCleanerOther_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CntMnStpLstCleanerOther.Opening
        If lstCleanerOtherfls.SelectedItems.Count <> 0 Then
            ToolStripMenuItem1.Enabled = True
        Else
            ToolStripMenuItem1.Enabled = False
        End If

    End Sub
    Private Sub CntMnStrpLstCleaner_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CntMnStrpLstCleaner.Opening
        If lstCleaner.SelectedItems.Count <> 0 Then
            OpenFilePathToolStripMenuItem.Enabled = True
        Else
            OpenFilePathToolStripMenuItem.Enabled = False
        End If
    End Sub
#Region "btrefresh_Click"
    ''' <summary>
    ''' The list is hidden while it is refilled. Sorting is reset to None so that the following
    ''' sortproc call ends ascending on column 0, whatever the last click was. The count label is
    ''' written after the refill so that it matches the new rows.
    ''' </summary>
    Private Sub btrefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btrefresh.Click
        lstProc.Visible = False
        lstProc.Sorting = SortOrder.None
        Processos.EnumerateProcess(lstProc, imgproc)
        lblProcessRun.Text = "|    Processes : " & lstProc.Items.Count
        sortproc()
        lstProc.Visible = True
    End Sub
#End Region
#Region "lstProc_DoubleClick"
    ''' <summary>
    ''' Double-click ends the selected process through Processos and re-sorts ascending. With no
    ''' selection, errormessage names this handler and the crash dialog opens as a modal.
    ''' </summary>
    Private Sub lstProc_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstProc.DoubleClick

        If lstProc.SelectedItems.Count <> 0 Then
            lstProc.Sorting = SortOrder.None
            Processos.DoubleClickEndProcess(lstProc)
            sortproc()

        Else
            errormessage = "lstProcDbleClckErrer ()"
            Crash_Box.ShowDialog()
        End If
    End Sub
#End Region
#Region "Main_Shown"
    ''' <summary>
    ''' Runs once when the form first appears. Each step fills a list before the label that counts
    ''' it is set. The startup scan and the update check run only when their saved settings equal
    ''' "1".
    ''' </summary>
    Private Sub Main_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim bitness As Object = cpinfo.getOsBitness

        ' The crash dialog is modal, so startup waits until it is closed and then continues with
        ' whatever bitness value came back.
        If cpinfo.bitnessFailed Then
            Crash_Box.ShowDialog()
        End If
        ' bitness is compared as text. Only "32" and "64" select a bitness-specific lister and run
        ' RemoveDuplicates. Any other value fills the list without deduplication.
        If (bitness) = ("32") Then
            ProgramsLvw.Items.Clear()
            Softwares.GetInstalledPrograms(ProgramsLvw)
            RemoveDuplicates(ProgramsLvw)
        ElseIf (bitness = "64") Then
            ProgramsLvw.Items.Clear()
            Softwares.GetInstalledProgramson64bit(ProgramsLvw)
            RemoveDuplicates(ProgramsLvw)
        Else
            ProgramsLvw.Items.Clear()
            Softwares.GetInstalledPrograms(ProgramsLvw)
        End If
        ' The first sort calls set sortColumn to 0. sortproc makes lstProc ascending. Sort then
        ' finds column 0 already recorded and toggles ProgramsLvw from its current order.
        sortproc()
        Sort()

        Services.EnumerateServices(lstServ)
        If My.Settings.clsscanstart = "1" Then
            lblNotice.Visible = False
            Me.PerformScan()
        End If
        ' The worker starts only when it is idle, because RunWorkerAsync throws if the worker is
        ' already running.
        If Not BackgroundWorker1.IsBusy And My.Settings.clsUpdatStrt = "1" Then

            BackgroundWorker1.RunWorkerAsync()
        End If
        lblSoftInst.Text = "Software Installed : " & ProgramsLvw.Items.Count
        ' Processes are listed after the optional scan starts. lstProc is not re-sorted here.
        Processos.EnumerateProcess(lstProc, imgproc)
        lblProcessRun.Text = "|    Processes : " & lstProc.Items.Count
        ' getOsBitness is called again just to build the OS label text.
        lblOsName.Text = "Os : " & My.Computer.Info.OSFullName & "(" & cpinfo.getOsBitness & "-bit) "

        ' Hiding the loading notice is the last step, once every list and label is filled.
        lblLodNot.Visible = False
    End Sub
#End Region
#Region "Panel1_MouseClick"
    ''' <summary>
    ''' Toggles the internet-files list. It is shown only if it has rows, but the label switches to
    ''' "Hide details" even when the list is empty. Showing it hides the other panels and lists.
    ''' Hiding it restores Panel2 and resets all three toggle labels.
    ''' </summary>
    Private Sub Panel1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseClick
        If lstCleaner.Visible = False Then
            If lstCleaner.Items.Count <> 0 Then
                lstCleaner.Visible = True
                Panel2.Visible = False
                lstCleanerOtherfls.Visible = False
                lstUnProc.Visible = False
            End If
            lblTogIntFls.Text = "Hide details"
        Else
            lstCleaner.Visible = False
            Panel2.Visible = True
            lstCleanerOtherfls.Visible = False
            lblTogIntFls.Text = "Show details"
            lblTogOthFls.Text = "Show details"
            lblTogPro.Text = "Show details"
        End If
    End Sub
#End Region
#Region "Panel1_MouseEnter"
    ''' <summary>
    ''' The hover colour is set on enter and restored to WhiteSmoke on leave.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Panel1.MouseEnter
        Panel1.BackColor = Color.White

    End Sub
#End Region
#Region "Panel1_MouseLeave"
    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Panel1.MouseLeave
        Panel1.BackColor = Color.WhiteSmoke
    End Sub
#End Region
#Region "Panel2_MouseClick"
    ''' <summary>
    ''' Toggles the other-files list. It opens only when it has rows, and opening it hides the
    ''' unwanted-process list. Closing it also resets the process toggle label.
    ''' </summary>
    Private Sub Panel2_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel2.MouseClick
        If lstCleanerOtherfls.Visible = False Then
            If lstCleanerOtherfls.Items.Count <> 0 Then
                lstCleanerOtherfls.Visible = True
                lstUnProc.Visible = False
            End If
            lblTogOthFls.Text = "Hide details"
        Else
            lstCleanerOtherfls.Visible = False
            lblTogOthFls.Text = "Show details"
            lblTogPro.Text = "Show details"
        End If

    End Sub
#End Region
#Region "Panel2_MouseEnter"
    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Panel2.MouseEnter
        Panel2.BackColor = Color.White
    End Sub
#End Region
#Region "Panel2_MouseLeave"
    Private Sub Panel2_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Panel2.MouseLeave
        Panel2.BackColor = Color.WhiteSmoke
    End Sub
#End Region
#Region "bttnSettings_Click"
    Private Sub bttnSettings_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
#End Region
#Region "bttnClean_Click"
    ''' <summary>
    ''' Mode 2 cleans what the scan found. The item-count and size labels are hidden because they
    ''' describe the pre-clean scan.
    ''' </summary>
    Private Sub bttnClean_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnClean.Click

        progrMode = 2
        Progr.Show()
        lblItems.Visible = False
        lblSzonDsk.Visible = False

    End Sub
#End Region
#Region "bttnCleanOther_Click"
    ''' <summary>
    ''' Mode 3 cleans the other-files results, and that section's count and size labels are hidden.
    ''' </summary>
    Private Sub bttnCleanOther_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnCleanOther.Click
        progrMode = 3
        Progr.Show()
        lblscanitemsoth.Visible = False
        lblscansizeoth.Visible = False
    End Sub
#End Region
#Region "Button1_Click"
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        progrMode = 1
        Progr.Show()
    End Sub
#End Region
#Region "Panel4_MouseClick"
    ''' <summary>
    ''' Unlike the file toggles, this shows lstUnProc even when it has no rows.
    ''' </summary>
    Private Sub Panel4_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel4.MouseClick
        If lstUnProc.Visible = False Then


            lstUnProc.Visible = True

            lblTogPro.Text = "Hide details"

        Else

            lstUnProc.Visible = False
            lblTogPro.Text = "Show details"

        End If
    End Sub
#End Region
#Region "Panel4_MouseEnter"
    Private Sub Panel4_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Panel4.MouseEnter
        Panel4.BackColor = Color.White
    End Sub
#End Region
#Region "Panel4_MouseLeave"
    Private Sub Panel4_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Panel4.MouseLeave
        Panel4.BackColor = Color.WhiteSmoke
    End Sub
#End Region
#Region "bttnKllPro_Click"
    ''' <summary>
    ''' Mode 5 ends the unwanted processes, and their notice label is hidden.
    ''' </summary>
    Private Sub bttnKllPro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnKllPro.Click
        progrMode = 5
        Progr.Show()
        lblUnWanProc.Visible = False
    End Sub
#End Region
#Region "BackgroundWorker1_DoWork"
    ''' <summary>
    ''' Runs on the worker's thread, not the UI thread, so the update check does not block the
    ''' window.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        AboutBox.CheckForUpdates()
    End Sub
#End Region
#Region "lblTogIntFls_Click"
    ''' <summary>
    ''' Same toggle as Panel1_MouseClick, except that it neither hides lstUnProc nor resets the
    ''' process label.
    ''' </summary>
    Private Sub lblTogIntFls_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTogIntFls.Click
        If lstCleaner.Visible = False Then
            If lstCleaner.Items.Count <> 0 Then
                lstCleaner.Visible = True
                Panel2.Visible = False
                lstCleanerOtherfls.Visible = False
            End If
            lblTogIntFls.Text = "Hide details"
        Else
            lstCleaner.Visible = False
            Panel2.Visible = True
            lstCleanerOtherfls.Visible = False
            lblTogIntFls.Text = "Show details"
            lblTogOthFls.Text = "Show details"
        End If
    End Sub
#End Region
#Region "lblTogOthFls_Click"
    ''' <summary>
    ''' A lighter toggle for the other-files list that leaves the other lists untouched.
    ''' </summary>
    Private Sub lblTogOthFls_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTogOthFls.Click
        If lstCleanerOtherfls.Visible = False Then
            If lstCleanerOtherfls.Items.Count <> 0 Then
                lstCleanerOtherfls.Visible = True
            End If
            lblTogOthFls.Text = "Hide details"
        Else
            lstCleanerOtherfls.Visible = False
            lblTogOthFls.Text = "Show details"
        End If
    End Sub
#End Region
#Region "lblTogPro_Click"
    Private Sub lblTogPro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTogPro.Click
        If lstUnProc.Visible = False Then


            lstUnProc.Visible = True

            lblTogPro.Text = "Hide details"

        Else

            lstUnProc.Visible = False
            lblTogPro.Text = "Show details"

        End If
    End Sub
#End Region
#Region "ToolStripButton1_Click"
    ''' <summary>
    ''' Ends the selected process and then relists and re-sorts every process, so rows for processes
    ''' that exited are dropped too.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        If lstProc.SelectedItems.Count <> 0 Then
            lstProc.Sorting = SortOrder.None
            Processos.EndProcess(lstProc)
            lstProc.Visible = False
            Processos.EnumerateProcess(lstProc, imgproc)

            lblProcessRun.Text = "|    Processes : " & lstProc.Items.Count
            sortproc()
            lstProc.Visible = True
        Else
            MsgBox("Please select a processes name to end", MsgBoxStyle.Information, "Information")
        End If
    End Sub
#End Region
#Region "SettingsToolStripMenuItem1_Click"
    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsToolStripMenuItem1.Click
        Settings.ShowDialog()
    End Sub
#End Region
#Region "ABoutToolStripMenuItem1_Click"
    ''' <summary>
    ''' While the update check is running in the background, the About box is refused.
    ''' </summary>
    Private Sub ABoutToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ABoutToolStripMenuItem1.Click
        If BackgroundWorker1.IsBusy = True Then
            MsgBox("Sorry update check in progress About dialog cannot be accessed", MsgBoxStyle.Information, "Information")
        Else
            AboutBox.ShowDialog()
        End If
    End Sub
#End Region
#Region "ToolStripButton2_Click"
    ''' <summary>
    ''' Reloads the programs list using the same bitness rules as Main_Shown. Sorting is set to None
    ''' first so that Sort ends ascending on column 0.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Dim bitness As Object = cpinfo.getOsBitness
        ProgramsLvw.Sorting = SortOrder.None
        If (bitness) = ("32") Then

            ProgramsLvw.Items.Clear()

            Softwares.GetInstalledPrograms(ProgramsLvw)
            RemoveDuplicates(ProgramsLvw)

        ElseIf (bitness = "64") Then

            ProgramsLvw.Items.Clear()
            Softwares.GetInstalledProgramson64bit(ProgramsLvw)
            RemoveDuplicates(ProgramsLvw)

        Else

            ProgramsLvw.Items.Clear()
            Softwares.GetInstalledPrograms(ProgramsLvw)

        End If

        Sort()

    End Sub
#End Region
    ''' <summary>
    ''' This is the handler actually wired to the Exit menu item, and it ends the program at once.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Same steps as the Scan menu item: clear the previous notice and tick, then start mode 0.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        lblNotice.Visible = False
        picTick.Visible = False
        Me.PerformScan()
    End Sub

    Private Sub ToolStripButton5_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        Settings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts mode 1, the temp-file clean.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        progrMode = 1
        Progr.Show()
    End Sub

    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click
        ' Process.Start with a web address opens it through the shell's default handler for that
        ' address.
        Process.Start("http://www.vendor-site.example/contact-us.html")
    End Sub
End Class
