' Runs one scan, clean or process-stop job on the main window's lists as soon as this progress
' window is shown, then closes itself. All the work happens inside the Shown handler, which passes
' ProgressBar1 and lblScanStatus to the scanning and deleting routines so they can report
' progress. The handler reads Main's lists and Settings' checkbox, and it writes its results back
' into Main's labels, panels and buttons. Mode 0 fills the lists that modes 1 to 3 later delete
' from.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Processes
Public Class Progr
    Private Sub Progr_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Dim items As Integer = 0

        ' The count is taken before anything is deleted, so in mode 1 it reports how many list
        ' entries there were, not how many files were actually removed.
        items = Main.lstCleanerOtherfls.Items.Count + Main.lstCleaner.Items.Count

        ' Main.progrMode picks the job: 0 scan, 1 clean both lists and stop processes, 2 and 3 clean
        ' one list each, 5 stop processes only. Any other value does nothing and never closes this
        ' window, which has no control box.
        If Main.progrMode = 0 Then

            Call Analyse.ScanForItem(Main.lstCleaner, ProgressBar1, Main.lstCleanerOtherfls, lblScanStatus)

            Main.lstUnProc.Items.Clear()
            ' Processos.proc is read afterwards to decide whether to show the kill button and
            ' Panel4, so it is zeroed here before the process checks run.
            Processos.proc = 0
            Processos.sisted = 0

            ' Both process checks depend on the same checkbox. When it is unchecked, proc stays 0
            ' and the kill controls are hidden.
            If Settings.chkKllPro.Checked = True Then
                Processos.AdobeupdatenotifyPro(Main.lstUnProc)
            End If

            If Settings.chkKllPro.Checked = True Then
                Processos.WTCDPro(Main.lstUnProc)
            End If

            Main.lblItems.Text = "Items to be Optimized : " & Main.lstCleaner.Items.Count
            Main.lblscanitemsoth.Text = "Items to be Optimized : " & Main.lstCleanerOtherfls.Items.Count

            Main.lblItems.Visible = True
            Main.lblscansizeoth.Visible = True
            Main.lblscanitemsoth.Visible = True
            Main.bttnClean.Visible = True
            Main.bttnCleanOther.Visible = True

            If Processos.proc <> 0 Then
                Main.bttnKllPro.Visible = True
                Main.Panel4.Visible = True
            Else
                Main.bttnKllPro.Visible = False
                Main.Panel4.Visible = False
                Main.lstUnProc.Visible = False
            End If

            Main.Panel1.Visible = True
            Main.Panel2.Visible = True

            Main.lblUnWanProc.Text = "Unwanted Processes : " & Processos.proc
            Main.lblUnWanProc.Visible = True

            'Size

            Dim sizeother


            ' One division by 1024 gives the figure labelled MB, and two give GB. For example, a
            ' sizedother of 2097152 first gives 2048, which is over 1024, so it is recomputed as 2
            ' and shown in GB. A result of exactly 1024 stays in MB here because this test uses >
            ' rather than >=.
            sizeother = Math.Round(Functiod.retrieval.sizedother / 1024, 2)

            If sizeother > 1024 Then
                sizeother = Math.Round(Functiod.retrieval.sizedother / 1024 / 1024, 2)
                Main.lblscansizeoth.Text = "Size on Disk : " & sizeother & " GB"
            Else
                sizeother = Math.Round(Functiod.retrieval.sizedother / 1024, 2)
                Main.lblscansizeoth.Text = "Size on Disk : " & sizeother & " MB"
            End If

            ' Main.sizeOnDisk keeps the rounded number in whichever unit was chosen below, so its
            ' unit matches the text of lblSzonDsk and not a fixed scale.
            Main.sizeOnDisk = Math.Round(Functiod.retrieval.sized / 1024, 2)

            If Main.sizeOnDisk >= 1024 Then
                Main.sizeOnDisk = Math.Round(Functiod.retrieval.sized / 1024 / 1024, 2)
                Main.lblSzonDsk.Text = "Size on Disk : " & Main.sizeOnDisk & " GB"
            Else
                Main.sizeOnDisk = Math.Round(Functiod.retrieval.sized / 1024, 2)
                Main.lblSzonDsk.Text = "Size on Disk : " & Main.sizeOnDisk & " MB"
            End If

            Me.Close()

        ElseIf Main.progrMode = 1 Then

            'Actualy Deleting Temp Files

            Call Delete.DeleteInternetFiles(Main.lstCleaner, lblScanStatus, ProgressBar1)

            Call DeleteOthFls.DeleteOtherFiles(ProgressBar1, lblScanStatus, Main.lstCleanerOtherfls)

            Processos.Adobeupdatenotifyproend()
            Processos.WTCDProend()
            Main.lblUnWanProc.Visible = False
            Main.Panel1.Visible = False
            Main.Panel2.Visible = False
            Main.Panel4.Visible = False


            Main.lstCleaner.Visible = False
            Main.lstCleanerOtherfls.Visible = False
            Main.lstUnProc.Visible = False

            ' Because this is an ElseIf chain, at most one toggle label is hidden: the first one
            ' whose list is empty.
            If Main.lstCleaner.Items.Count = 0 Then
                Main.lblTogIntFls.Visible = False
            ElseIf Main.lstCleanerOtherfls.Items.Count = 0 Then
                Main.lblTogOthFls.Visible = False
            ElseIf Main.lstUnProc.Items.Count = 0 Then
                Main.lblTogPro.Visible = False
            End If

            If items = 0 Then
                Main.lblNotice.Text = "Optimization completed on your system."
                Main.picTick.Visible = True
            ElseIf items <> 0 Then
                Main.lblNotice.Text = "Optimization completed on you system. Items deleted : " & items
                Main.picTick.Visible = True
            Else
                Crash_Box.ShowDialog()
            End If

            Main.lblNotice.Visible = True

            'Optimization completed  
            Me.Close()

        ElseIf Main.progrMode = 2 Then

            ' Mode 2 only empties the internet-file list and shows Panel2. The counts and size
            ' labels are left as the scan set them.
            Delete.DeleteInternetFiles(Main.lstCleaner, lblScanStatus, ProgressBar1)
            Main.lstCleaner.Visible = False
            Main.Panel2.Visible = True
            Me.Close()

        ElseIf Main.progrMode = 3 Then

            DeleteOthFls.DeleteOtherFiles(ProgressBar1, lblScanStatus, Main.lstCleanerOtherfls)
            Main.lstCleanerOtherfls.Visible = False
            Me.Close()

        ElseIf Main.progrMode = 5 Then
            ' These progress values are fixed steps set before each stop call, not measured
            ' progress.
            ProgressBar1.Value = 50

            lblScanStatus.Text = "Status : Killing Adobe Updater"

            Processos.Adobeupdatenotifyproend()

            lblScanStatus.Text = "Status : Killing Windows Tablet Client"
            ProgressBar1.Value = 100

            Processos.WTCDProend()

            Main.lstUnProc.Visible = False
            ' Clearing the list removes entries for processes that have just been stopped, so none
            ' remain for the hidden list.
            Main.lstUnProc.Items.Clear()
            Me.Close()
        End If

    End Sub
End Class
