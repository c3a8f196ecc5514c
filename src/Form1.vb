' Watches a hot folder for image files and queues each accepted file as a row in datagridImages. A
' one-second timer then copies it (optionally resized) and/or prints it once its wait time has
' passed. OnCreated and OnChanged filter by extension and an optional name prefix and suffix, and
' share FileList to skip a name already seen. Timer1_Tick acts on rows only while ValratoOK is
' checked, which Ping sets from Timer2. PrintPicture carries the picture loaded by Timer1_Tick
' into PrintDocument1_PrintPage and the test print. Options are kept in My.Settings as they change
' or when the form closes.
Imports System.IO
Imports System.Drawing.Printing

Public Class Form1

    ' Variables
    Private PrintPicture As Bitmap
    ''' <summary>
    ''' Holds the copy being written in Timer1_Tick; it is rebuilt and disposed within each copy.
    ''' </summary>
    Private ResizedImage As Image
    ''' <summary>
    ''' Holds the names, not paths, of every file that passed the filters in OnCreated or OnChanged.
    ''' Nothing removes them, so a later file reusing a listed name is ignored for the rest of the
    ''' session.
    ''' </summary>
    Private FileList As New ArrayList

    ''' <summary>
    ''' Restores every saved option into the controls and starts Timer1. Any failure in the first
    ''' block skips the remaining settings and the timer start, and only a message is shown.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Assigning txtFolder raises txtFolder_TextChanged, which points FileSystemWatcher1 at
            ' this folder and saves it again.
            txtFolder.Text = My.Settings.SavedFolderPath
            txtCopyTo.Text = My.Settings.SavedCopyFolder
            txtDebug.Text = My.Settings.SavedTemp
            ' SavedCopyFolder is already blank here: DestinationOptions saves the empty txtCopyTo
            ' when InitializeComponent checks chkResize. SavedTemp keeps the folder from the last close.
            txtCopyTo.Text = My.Settings.SavedTemp

            cbCopy.Checked = My.Settings.SavedCopyTo
            cbPrint.Checked = My.Settings.SavedPrintTo
            chkResize.Checked = My.Settings.SavedResize
            txtResizePx.Text = My.Settings.SavedResizePx
            chkResize.Enabled = cbCopy.Checked
            txtResizePx.Enabled = cbCopy.Checked
            txtPrintCopies.Value = My.Settings.SavedPrintCopies
            txtStableTime.Text = My.Settings.SavedStableTime
            ' One of these is checked when the saved option is one of the three names; if it
            ' matches none, none is checked and PrintDocument1_PrintPage falls through to its
            ' Center branch.
            optFill.Checked = My.Settings.SavedPrintOption = "Fill"
            optFit.Checked = My.Settings.SavedPrintOption = "Fit"
            optCenter.Checked = My.Settings.SavedPrintOption = "Center"
            txtBorder.Enabled = (My.Settings.SavedPrintOption = "Center")
            ' The radios are restored first because a change here raises txtBorder_ValueChanged,
            ' whose PrintOptions call saves the option from the radios as they then stand.
            txtBorder.Value = My.Settings.SavedBorder
            chkPrefix.Checked = My.Settings.SavedFileChecking
            txtPrefix.Text = My.Settings.SavedFilePrefix
            txtSuffix.Text = My.Settings.SavedFileSuffix
            txtPrefix.Enabled = chkPrefix.Checked
            txtSuffix.Enabled = chkPrefix.Checked
            lstLog.Items.Add((TimeOfDay) + " - Monitoring:  " + txtFolder.Text)
            ' On each one-second tick, Timer1_Tick compares every unfinished row's due time with
            ' the clock.
            Timer1.Interval = 1000
            Timer1.Start()
        Catch
            MsgBox("ERROR - Please check settings and restart program")
        End Try

        'Load printer
        Try
            ' If no printer settings were saved yet, this read throws and is ignored, leaving
            ' txtPrinter unchanged.
            txtPrinter.Text = My.Settings.SavedPrinterSettings.PrinterName
        Catch ex As Exception
        End Try

    End Sub

    'Browse for Hot Folder
    Private Sub btnSelectFolder_Click(sender As Object, e As EventArgs) Handles btnSelectFolder.Click
        Dim folderBrowserDialog1 As New FolderBrowserDialog
        folderBrowserDialog1.ShowNewFolderButton = True
        If folderBrowserDialog1.ShowDialog = DialogResult.OK Then
            txtFolder.Text = folderBrowserDialog1.SelectedPath
            lstLog.Items.Add((TimeOfDay) + " - Monitoring:  " + txtFolder.Text)
            My.Settings.SavedFolderPath = txtFolder.Text
            My.Settings.Save()
        End If
    End Sub

    ' Assign txt to folderwatch
    Private Sub txtFolder_TextChanged(sender As Object, e As EventArgs) Handles txtFolder.TextChanged
        ' Runs on each edit of txtFolder, including typing, so the watcher follows every
        ' intermediate path that exists, and the text is saved each time, reachable or not.
        Dim watchFolder As New DirectoryInfo(txtFolder.Text)
        ' Setting Path to an empty or missing directory throws ArgumentException; the watcher then
        ' keeps its folder, and Form1_Load goes on with the other settings.
        Try
            FileSystemWatcher1.Path = txtFolder.Text
        Catch ex As ArgumentException
            lstLog.Items.Add((TimeOfDay) + " - ERROR:  Check folder to watch is reachable")
        End Try
        My.Settings.SavedFolderPath = txtFolder.Text
        My.Settings.Save()
    End Sub

    'Sub to test print
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' PrintPage draws PrintPicture, which is only loaded in Timer1_Tick; until a picture is
        ' printed there, a test print does nothing.
        If PrintPicture Is Nothing Then Exit Sub
        ' Uses the stored printer and page settings, as Timer1_Tick does, so a test print goes to
        ' the printer chosen in btnSelectPrinter_Click with the current copy count.
        PrintDialog1.PrinterSettings = My.Settings.SavedPrinterSettings
        PageSetupDialog1.PageSettings = My.Settings.SavedPageSettings
        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
        PrintDocument1.DefaultPageSettings = PrintDialog1.PrinterSettings.DefaultPageSettings
        PrintDocument1.PrinterSettings.Copies = Convert.ToInt16(txtPrintCopies.Value)
        ' Landscape matches PrintDocument1_PrintPage, which turns portrait pictures sideways
        ' before scaling.
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.Print()
    End Sub

    'When a File is created
    Private Sub OnCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        ' Handles a new file in the watched folder: it checks the name and extension, then queues
        ' the file once it can be decoded. The sleeps here block the thread the watcher raises the
        ' event on.
        Dim Extension As String = System.IO.Path.GetExtension(e.Name)
        Dim OK, Candidate, ValidFileName As Boolean
        Dim NameWithoutExtension As String = System.IO.Path.GetFileNameWithoutExtension(e.Name)
        ' The one-second wait comes before any filtering, so every event, even for a rejected
        ' name, holds the handler for that long.
        System.Threading.Thread.Sleep(1000)

        'Check prefix if necessary
        If chkPrefix.Checked = True Then
            ' Prefix and suffix are trimmed and compared case-sensitively against the name without
            ' its extension; an empty prefix or suffix matches any name.
            Dim SearchPrefix As String = Trim(txtPrefix.Text)
            Dim SearchSuffix As String = Trim(txtSuffix.Text)
            ' Example: for "IMG_0034.jpg" with prefix "IMG" and suffix "34", Substring(0, 3) is
            ' "IMG" and Substring(8 - 2, 2) is "34", so the name passes. The length tests keep
            ' Substring within the name, and a name failing both checks is logged twice.
            If NameWithoutExtension.Length >= SearchPrefix.Length AndAlso SearchPrefix = NameWithoutExtension.Substring(0, SearchPrefix.Length) Then
                ValidFileName = True
            Else
                lstLog.Items.Add((TimeOfDay) + " - No Match:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                ValidFileName = False
            End If

            If Not (NameWithoutExtension.Length >= SearchSuffix.Length AndAlso SearchSuffix = NameWithoutExtension.Substring((NameWithoutExtension.Length - SearchSuffix.Length), SearchSuffix.Length)) Then
                lstLog.Items.Add((TimeOfDay) + " - No Match:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                ValidFileName = False
            End If
        Else
            ValidFileName = True
        End If

        ' Only these exact spellings pass; a mixed case such as ".jPg", or any other extension, is
        ' not queued.
        Select Case Extension
            Case ".jpg"
                Candidate = True
            Case ".Jpg"
                Candidate = True
            Case ".JPG"
                Candidate = True
            Case ".jpeg"
                Candidate = True
            Case ".Jpeg"
                Candidate = True
            Case ".JPEG"
                Candidate = True
            Case ".png"
                Candidate = True
            Case ".Png"
                Candidate = True
            Case ".PNG"
                Candidate = True
            Case ".gif"
                Candidate = True
            Case ".Gif"
                Candidate = True
            Case ".GIF"
                Candidate = True
            Case Else
                Candidate = False
        End Select

        If Candidate = True Then
            If ValidFileName = True Then

                ' Counts how often this name is already in FileList; only zero matters, and a name
                ' seen before is dropped without a log entry.
                Dim FilesCount As Integer = 0
                Try
                    For Each FileName As Object In FileList
                        If e.Name = FileName Then
                            FilesCount = FilesCount + 1
                        End If
                    Next
                Catch ex As Exception
                End Try

                If FilesCount = 0 Then

                    FileList.Add(e.Name)
                    OK = True
                    ' The loop makes 21 passes. While the file does not decode, each pass waits
                    ' 500 ms and tries again, giving it about 10.5 seconds. Once it decodes, OK
                    ' turns False and the remaining passes only count. A file that never decodes
                    ' stays in FileList with no row, so it is not picked up again.
                    Dim loopCount As Integer = 0

                    Do
                        If OK = True Then
                            System.Threading.Thread.Sleep(500)
                            If IsValidImage(txtFolder.Text + Path.DirectorySeparatorChar + e.Name) Then
                                OK = False
                                Using newImage As Image = Image.FromFile(txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                                    Dim prop() As Imaging.PropertyItem = newImage.PropertyItems
                                End Using
                                ' Timer1_Tick reads these cells by index: 0 is the time added,
                                ' from which the due time is counted, 1 the full path, 2 the done
                                ' flag starting False, and 3 the bare name used for the copy.
                                datagridImages.Rows.Add(Now(), txtFolder.Text + Path.DirectorySeparatorChar + e.Name, False, e.Name)
                                lstLog.Items.Add((TimeOfDay) + " - File Added:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                            End If
                        End If
                        loopCount = loopCount + 1
                    Loop Until loopCount > 20
                End If

            End If
        End If

    End Sub

    'If file was changed (copy / move operation will set this.)
    Private Sub OnChanged(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        ' Filters and queues a modified file as OnCreated does, except that GIF files are refused
        ' here. Because both handlers add to the same FileList, a file reported by both events
        ' gets one row.
        Dim Extension As String = System.IO.Path.GetExtension(e.Name)
        Dim OK, Candidate, ValidFileName As Boolean
        Dim NameWithoutExtension As String = System.IO.Path.GetFileNameWithoutExtension(e.Name)

        System.Threading.Thread.Sleep(1000)

        'Check prefix if necessary
        If chkPrefix.Checked = True Then
            Dim SearchPrefix As String = Trim(txtPrefix.Text)
            Dim SearchSuffix As String = Trim(txtSuffix.Text)
            If NameWithoutExtension.Length >= SearchPrefix.Length AndAlso SearchPrefix = NameWithoutExtension.Substring(0, SearchPrefix.Length) Then
                ValidFileName = True
            Else
                lstLog.Items.Add((TimeOfDay) + " - No Match:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                ValidFileName = False
            End If

            If Not (NameWithoutExtension.Length >= SearchSuffix.Length AndAlso SearchSuffix = NameWithoutExtension.Substring((NameWithoutExtension.Length - SearchSuffix.Length), SearchSuffix.Length)) Then
                lstLog.Items.Add((TimeOfDay) + " - No Match:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                ValidFileName = False
            End If
        Else
            ValidFileName = True
        End If

        Select Case Extension
            Case ".jpg"
                Candidate = True
            Case ".Jpg"
                Candidate = True
            Case ".JPG"
                Candidate = True
            Case ".jpeg"
                Candidate = True
            Case ".Jpeg"
                Candidate = True
            Case ".JPEG"
                Candidate = True
            Case ".png"
                Candidate = True
            Case ".Png"
                Candidate = True
            Case ".PNG"
                Candidate = True
            Case ".gif"
                Candidate = False
            Case ".Gif"
                Candidate = False
            Case ".GIF"
                Candidate = False
            Case Else
                Candidate = False
        End Select

        If Candidate = True Then
            If ValidFileName = True Then

                Dim FilesCount As Integer = 0
                Try
                    For Each FileName As Object In FileList
                        If e.Name = FileName Then
                            FilesCount = FilesCount + 1
                        End If
                    Next
                Catch ex As Exception
                End Try

                If FilesCount = 0 Then

                    FileList.Add(e.Name)
                    OK = True
                    Dim loopCount As Integer = 0

                    Do
                        If OK = True Then
                            System.Threading.Thread.Sleep(500)
                            If IsValidImage(txtFolder.Text + Path.DirectorySeparatorChar + e.Name) Then
                                OK = False
                                Using newImage As Image = Image.FromFile(txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                                    Dim prop() As Imaging.PropertyItem = newImage.PropertyItems
                                End Using
                                datagridImages.Rows.Add(Now(), txtFolder.Text + Path.DirectorySeparatorChar + e.Name, False, e.Name)
                                lstLog.Items.Add((TimeOfDay) + " - File Added:  " + txtFolder.Text + Path.DirectorySeparatorChar + e.Name)
                            End If
                        End If
                        loopCount = loopCount + 1
                    Loop Until loopCount > 20
                End If

            End If
        End If

    End Sub

    'What will be printed.
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Scales PrintPicture into the printable area given by VisibleClipBounds, in the Graphics'
        ' page units, according to the chosen option, and draws it.
        Dim g = e.Graphics

        ' Rotating changes PrintPicture itself, so a later test print of the same picture finds it
        ' already landscape and leaves it as is.
        If PrintPicture.Width < PrintPicture.Height Then
            PrintPicture.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End If

        Dim Ratio, ImageH, ImageW, Xpos, Ypos As Integer
        Dim fRatio, Printerratio As Single

        'get the print aspect ratio. I want the whole picture printed in the page so I have to scale the image/pic
        fRatio = PrintPicture.Width / PrintPicture.Height
        ' Both ratios are width over height; the larger ratio belongs to the wider shape.
        Printerratio = (e.Graphics.VisibleClipBounds.Width / e.Graphics.VisibleClipBounds.Height)

        ' Fit example: a 3000×2000 picture (1.5) on a 1000×750 area (about 1.33) is wider, so it
        ' takes the full width 1000 and height 1000 / 1.5 rounded to 667. Ypos 375 - 333.5 = 41.5
        ' rounds to 42, centring it vertically.
        If optFit.Checked = True Then
            If fRatio > Printerratio Then
                ImageW = CInt(e.Graphics.VisibleClipBounds.Width)
                Ratio = (ImageW / fRatio)
                ImageH = CInt(Ratio)
                Ypos = CInt(e.Graphics.VisibleClipBounds.Height / 2 - ImageH / 2)
            Else
                ImageH = CInt(e.Graphics.VisibleClipBounds.Height)
                Ratio = (ImageH * fRatio)
                ImageW = CInt(Ratio)
                Xpos = CInt(e.Graphics.VisibleClipBounds.Width / 2 - ImageW / 2)
            End If

        ElseIf optFill.Checked = True Then
            ' Fill compares the other way, so the picture covers the whole area and the overflow
            ' falls outside it. The same 3000×2000 picture takes the full height 750 and width
            ' 1125, and Xpos 500 - 562.5 rounds to -62, hanging off both sides.
            If fRatio < Printerratio Then
                ImageW = CInt(e.Graphics.VisibleClipBounds.Width)
                Ratio = (ImageW / fRatio)
                ImageH = CInt(Ratio)
                Ypos = CInt(e.Graphics.VisibleClipBounds.Height / 2 - ImageH / 2)
            Else
                ImageH = CInt(e.Graphics.VisibleClipBounds.Height)
                Ratio = (ImageH * fRatio)
                ImageW = CInt(Ratio)
                Xpos = CInt(e.Graphics.VisibleClipBounds.Width / 2 - ImageW / 2)
            End If
        Else
            ' Center, also used when no option is checked, is Fit with txtBorder taken off the
            ' limiting side in the same units. For example, width 1000 and border 100 give a
            ' 900-wide picture at Xpos 50.
            If fRatio > Printerratio Then
                ImageW = CInt(e.Graphics.VisibleClipBounds.Width - CSng(txtBorder.Value))
                Ratio = (ImageW / fRatio)
                ImageH = CInt(Ratio)
                Xpos = CInt(e.Graphics.VisibleClipBounds.Width / 2 - ImageW / 2)
                Ypos = CInt(e.Graphics.VisibleClipBounds.Height / 2 - ImageH / 2)
            Else
                ImageH = CInt(e.Graphics.VisibleClipBounds.Height - CSng(txtBorder.Value))
                Ratio = (ImageH * fRatio)
                ImageW = CInt(Ratio)
                Xpos = CInt(e.Graphics.VisibleClipBounds.Width / 2 - ImageW / 2)
                ' The top offset is half the border, which, with the height reduced by the whole
                ' border, leaves equal margins above and below.
                Ypos = Convert.ToInt32(txtBorder.Value / 2)
            End If
        End If
        ' A coordinate that a branch does not set stays 0, which matches a picture spanning that
        ' whole side.
        e.Graphics.DrawImage(PrintPicture, Xpos, Ypos, ImageW, ImageH)
    End Sub

    'Exit Menu Option
    Private Sub ExitToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem1.Click
        Application.Exit()
    End Sub

    'Select print options (save / load settings)
    Private Sub btnSelectPrinter_Click(sender As Object, e As EventArgs) Handles btnSelectPrinter.Click _
    , PrintToolStripMenuItem.Click
        ' Opened from both the button and the menu item. Default settings are created when none
        ' exist, so the dialogs always receive an object.
        If My.Settings.SavedPrinterSettings Is Nothing Then
            My.Settings.SavedPrinterSettings = New PrinterSettings
        End If
        If My.Settings.SavedPageSettings Is Nothing Then
            My.Settings.SavedPageSettings = New PageSettings
        End If
        PrintDialog1.PrinterSettings = My.Settings.SavedPrinterSettings
        PageSetupDialog1.PageSettings = My.Settings.SavedPageSettings
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings = PrintDialog1.PrinterSettings.DefaultPageSettings

            My.Settings.SavedPrinterSettings = PrintDocument1.PrinterSettings
            My.Settings.SavedPageSettings = PrintDocument1.DefaultPageSettings

            Try
                My.Settings.Save()
                txtPrinter.Text = My.Settings.SavedPrinterSettings.PrinterName
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' Saves again whether or not the dialog was confirmed, so defaults created above persist
        ' even after a cancel.
        My.Settings.Save()
        PrintDialog1.Dispose()
    End Sub

    'Check File is Not Corrupt
    Function IsValidImage(ByVal filename As String) As Boolean
        ' Loads the whole file through GDI+ and releases it at once, so True means it decoded at
        ' this moment. Exception types not caught below reach the caller.
        Try
            Dim newImage As System.Drawing.Image = System.Drawing.Image.FromFile(filename)
            newImage.Dispose()
        Catch ex As System.OutOfMemoryException
            ' Image.FromFile throws an OutOfMemoryException 
            ' if the file does not have a valid image format or 
            ' GDI+ does not support the pixel format of the file.
            Return False
        Catch ex As IOException
            ' A file that is gone, or still held by its writer, is polled again like one that
            ' does not decode yet.
            Return False
        End Try
        Return True
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer tick when files are expected in the file watch folder. Check for files that are ready to be printed
        Dim TimeToPrint As Date
        ' The row's due time is its added time plus txtStableTime plus txtMinWaitTime seconds; a
        ' row added at 10:00:00 with 5 and 3 is due from 10:00:08.
        Dim MinWaitTime As Integer = Convert.ToInt32(txtMinWaitTime.Value)
        For RowCount As Integer = 0 To datagridImages.RowCount - 1
            ' Cells(2) is the done flag; once it is True, the row is skipped on every later tick,
            ' whatever the outcome was.
            If datagridImages.Rows(RowCount).Cells(2).Value = False Then
                TimeToPrint = datagridImages.Rows(RowCount).Cells(0).Value
                TimeToPrint = TimeToPrint.AddSeconds(Convert.ToDouble(txtStableTime.Value + MinWaitTime))
                If TimeToPrint <= Now() Then
                    ' ValratoOK is only set by Ping. While it is unchecked, due rows stay
                    ' unprocessed and are checked again on every tick.
                    If ValratoOK.Checked = True Then

                        'Copy to Folder
                        If cbCopy.Checked = True Then
                            Try
                                ' The file is first copied into a Bitmap only to read its size,
                                ' and the Using releases the source file at once. The resize path
                                ' loads it again at the size from GetNewSize.
                                Using Source As Image = Image.FromFile(datagridImages.Rows(RowCount).Cells(1).Value)
                                    ResizedImage = New Bitmap(Source)
                                End Using
                                Dim ImageW, ImageH As Integer
                                ImageW = ResizedImage.Width
                                ImageH = ResizedImage.Height
                                If chkResize.Checked = True Then
                                    ResizedImage.Dispose()
                                    Using Source As Image = Image.FromFile(datagridImages.Rows(RowCount).Cells(1).Value)
                                        ResizedImage = New Bitmap(Source, GetNewSize(ImageW, ImageH))
                                    End Using
                                    ResizedImage.Save(txtCopyTo.Text + Path.DirectorySeparatorChar + datagridImages.Rows(RowCount).Cells(3).Value)
                                Else
                                    ' Without resizing, the file is copied as is. File.Copy does
                                    ' not overwrite, so an existing file of that name throws and
                                    ' is logged by the Catch below.
                                    File.Copy(datagridImages.Rows(RowCount).Cells(1).Value, txtCopyTo.Text + Path.DirectorySeparatorChar + datagridImages.Rows(RowCount).Cells(3).Value)
                                End If
                                lstLog.Items.Add((TimeOfDay) + " - Copy To:  " + txtCopyTo.Text + Path.DirectorySeparatorChar + datagridImages.Rows(RowCount).Cells(3).Value)
                                ' Success and failure both set the done flag, so a failed copy is
                                ' not tried again. Printing below still runs for this row in the
                                ' same pass, because the flag is not checked again.
                                datagridImages.Rows(RowCount).Cells(2).Value = True
                                ResizedImage.Dispose()
                            Catch ex As Exception
                                lstLog.Items.Add((TimeOfDay) + " - ERROR:  Check destination folder is reachable")
                                datagridImages.Rows(RowCount).Cells(2).Value = True
                            End Try
                        End If

                        'Print File
                        If cbPrint.Checked = True Then
                            ' Image.FromFile keeps the file open until the image is disposed, so
                            ' the printed file stays locked until the next one replaces it.
                            Dim LastPicture As Image = PrintPicture
                            Try
                                PrintPicture = Image.FromFile(datagridImages.Rows(RowCount).Cells(1).Value)
                            Catch ex As Exception
                                ' A file removed before it is due is logged, and its row is done.
                                lstLog.Items.Add((TimeOfDay) + " - ERROR:  Could not print:  " + datagridImages.Rows(RowCount).Cells(1).Value)
                                datagridImages.Rows(RowCount).Cells(2).Value = True
                                Continue For
                            End Try
                            ' The picture printed before is released; this one stays for btnPrint.
                            If LastPicture IsNot Nothing Then LastPicture.Dispose()
                            PrintDialog1.PrinterSettings = My.Settings.SavedPrinterSettings
                            PageSetupDialog1.PageSettings = My.Settings.SavedPageSettings
                            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                            PrintDocument1.DefaultPageSettings = PrintDialog1.PrinterSettings.DefaultPageSettings
                            PrintDocument1.PrinterSettings.Copies = Convert.ToInt16(txtPrintCopies.Value)
                            PrintDocument1.DefaultPageSettings.Landscape = True
                            ' The row is marked done before printing; Print raises
                            ' PrintDocument1_PrintPage, which draws PrintPicture as loaded above.
                            datagridImages.Rows(RowCount).Cells(2).Value = True
                            lstLog.Items.Add((TimeOfDay) + " - Printed:  " + datagridImages.Rows(RowCount).Cells(1).Value)
                            PrintDocument1.Print()
                        End If
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the checked radio as "Fill", "Fit" or "Center", with Center used when neither of the
    ''' others is checked. It enables the border box only for Center, saves the border, and returns
    ''' False if anything throws.
    ''' </summary>
    Function PrintOptions() As Boolean
        Try
            If optFill.Checked = True Then
                My.Settings.SavedPrintOption = "Fill"
            ElseIf optFit.Checked = True Then
                My.Settings.SavedPrintOption = "Fit"
            Else
                My.Settings.SavedPrintOption = "Center"
            End If
            txtBorder.Enabled = optCenter.Checked
            My.Settings.SavedBorder = Convert.ToInt32(txtBorder.Value)
            My.Settings.Save()
        Catch
            Return False
        End Try
        Return True
    End Function

    Private Sub optFit_Click(sender As Object, e As EventArgs) Handles optFit.Click
        PrintOptions()
    End Sub

    Private Sub optFill_Click(sender As Object, e As EventArgs) Handles optFill.Click
        PrintOptions()
    End Sub

    Private Sub optCenter_Click(sender As Object, e As EventArgs) Handles optCenter.Click
        PrintOptions()
    End Sub

    Private Sub txtBorder_ValueChanged(sender As Object, e As EventArgs) Handles txtBorder.ValueChanged
        PrintOptions()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stores the options that are saved only here; the watched folder, printer and print
        ' option are saved by their own handlers.
        My.Settings.SavedStableTime = Convert.ToInt32(txtStableTime.Value)
        My.Settings.SavedPrintCopies = Convert.ToInt32(txtPrintCopies.Value)
        My.Settings.SavedFilePrefix = txtPrefix.Text
        My.Settings.SavedFileSuffix = txtSuffix.Text
        My.Settings.SavedFileChecking = chkPrefix.Checked
        My.Settings.SavedCopyTo = cbCopy.Checked
        My.Settings.SavedPrintTo = cbPrint.Checked
        My.Settings.SavedCopyFolder = txtCopyTo.Text
        My.Settings.SavedResize = chkResize.Checked
        My.Settings.SavedResizePx = txtResizePx.Text
        My.Settings.SavedTemp = txtDebug.Text
        My.Settings.Save()
    End Sub

    Private Sub txtStableTime_ValueChanged(sender As Object, e As EventArgs) Handles txtStableTime.ValueChanged

    End Sub

    Private Sub AboutToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem1.Click
        Dim frmAbout As New AboutBox1
        frmAbout.ShowDialog()
    End Sub

    Public Function Ping(ByVal HostName As String) As Boolean
        ' A DateTime built from a tick count; while the clock is before it, the form is enabled
        ' and ValratoOK is checked.
        Dim expiryDate As New DateTime(638241120000000000)
        Dim compareValue As Integer
        Dim currentDate As Date = Date.Now
        ' Compare is positive only when expiryDate is later than now, so the moment of expiry
        ' itself already counts as expired.
        compareValue = DateTime.Compare(expiryDate, currentDate)
        Try
            If compareValue > 0 Then
                'Valid License
                If txtFolder.Text = "" Then
                    ' An empty watch folder shows the red watch and copy indicators, otherwise
                    ' green. In both branches DestinationOptions runs next and sets the copy
                    ' indicators again from cbCopy.
                    WatchGreen.Visible = False
                    WatchRed.Visible = True
                    CopyToRed.Visible = True
                    lblValrato.Visible = False
                    ValratoOK.Checked = True
                    btnSelectFolder.Enabled = True
                    grpDestination.Enabled = True
                    lstLog.Visible = True
                    DestinationOptions()
                    ' Return 1 becomes True as the Boolean result, and Return 0 further down
                    ' becomes False.
                    Return 1
                Else
                    WatchGreen.Visible = True
                    WatchRed.Visible = False
                    CopyToRed.Visible = False
                    lblValrato.Visible = False
                    ValratoOK.Checked = True
                    btnSelectFolder.Enabled = True
                    grpDestination.Enabled = True
                    lstLog.Visible = True
                    DestinationOptions()
                    Return 1
                End If
            Else
                ' When expired, ValratoOK is unchecked, which stops Timer1_Tick from copying or
                ' printing anything, and the controls are disabled.
                WatchGreen.Visible = False
                WatchRed.Visible = True
                CopyToRed.Visible = True
                CopyToGreen.Visible = False
                PrinterRed.Visible = True
                PrinterGreen.Visible = False
                lblValrato.Visible = True
                lblValrato.Text = "TRIAL HAS EXPIRED"
                ValratoOK.Checked = False
                btnSelectFolder.Enabled = False
                btnCopyTo.Enabled = False
                btnSelectPrinter.Enabled = False
                lstLog.Visible = False
                grpDestination.Enabled = False
                Return 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Only while printing is on, checks that txtPrinter names an installed printer and sets the
    ''' printer indicators. With printing off it returns False without touching them, leaving what
    ''' DestinationOptions set.
    ''' </summary>
    Public Function PrinterOK()
        If cbPrint.Checked = True Then
            Try
                Dim pd As New PrintDocument
                pd.PrinterSettings.PrinterName = txtPrinter.Text
                Dim x = pd.PrinterSettings.PaperSizes.Count
                If pd.PrinterSettings.IsValid = True Then
                    PrinterGreen.Visible = True
                    PrinterRed.Visible = False
                    Return True
                Else
                    PrinterGreen.Visible = False
                    PrinterRed.Visible = True
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Ping runs on every Timer2 tick, so the expiry check, DestinationOptions and its settings
    ''' save repeat at that interval; the printer check follows only while Ping returns True.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If Ping("dalvonor") = True Then 'OK
            PrinterOK()
        End If
    End Sub

    ''' <summary>
    ''' Enables the copy and print controls from cbCopy and cbPrint and sets their indicators. It
    ''' also saves txtCopyTo as the copy folder each time, whatever the box holds.
    ''' </summary>
    Function DestinationOptions() As Boolean
        Try
            btnCopyTo.Enabled = cbCopy.Checked
            chkResize.Enabled = cbCopy.Checked
            ' The resize size box is enabled only when both copying and resizing are on.
            txtResizePx.Enabled = cbCopy.Checked And chkResize.Checked
            CopyToGreen.Visible = cbCopy.Checked
            CopyToRed.Visible = Not (cbCopy.Checked)

            btnSelectPrinter.Enabled = cbPrint.Checked
            grpPrintOptions.Enabled = cbPrint.Checked
            PrinterRed.Visible = Not (cbPrint.Checked)
            PrinterGreen.Visible = cbPrint.Checked

            My.Settings.SavedCopyFolder = txtCopyTo.Text
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("settings error")
            Return False

        End Try
        Return True

    End Function

    Private Sub btnCopyTo_Click(sender As Object, e As EventArgs) Handles btnCopyTo.Click
        Dim folderBrowserDialog1 As New FolderBrowserDialog
        folderBrowserDialog1.ShowNewFolderButton = True
        If folderBrowserDialog1.ShowDialog = DialogResult.OK Then
            txtCopyTo.Text = folderBrowserDialog1.SelectedPath
            My.Settings.SavedCopyFolder = txtCopyTo.Text
            My.Settings.Save()
            ' txtDebug keeps the chosen folder, and Form1_FormClosing saves it as SavedTemp.
            txtDebug.Text = My.Settings.SavedCopyFolder
        End If
        ' Runs even when the dialog is cancelled, refreshing the controls and saving txtCopyTo
        ' again.
        DestinationOptions()
    End Sub

    ''' <summary>
    ''' Saves the folder only when it exists, and shows green or red by that test alone, whatever
    ''' cbCopy is.
    ''' </summary>
    Private Sub txtCopyTo_TextChanged(sender As Object, e As EventArgs) Handles txtCopyTo.TextChanged
        Try
            If Directory.Exists(txtCopyTo.Text) Then
                'Destination Ok
                CopyToGreen.Visible = True
                CopyToRed.Visible = False
                My.Settings.SavedCopyFolder = txtCopyTo.Text
                My.Settings.Save()
            Else
                'Destination Directory not found
                CopyToGreen.Visible = False
                CopyToRed.Visible = True
            End If
        Catch ex As Exception
            CopyToGreen.Visible = False
            CopyToRed.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the longer side to txtResizePx and keeps the aspect ratio, with the text converted to a
    ''' number at run time because the values are untyped. A square goes to the Else branch and
    ''' becomes txtResizePx on both sides. For example, 4000×3000 with 800 gives a ratio of
    ''' 4000/3000 and 800×600, and 3000×4000 gives 600×800.
    ''' </summary>
    Public Function GetNewSize(PhotoW, PhotoH) As Size
        Try
            Dim Ratio, NewSize
            If PhotoW > PhotoH Then
                Ratio = PhotoW / PhotoH
                PhotoW = txtResizePx.Text
                PhotoH = PhotoW / Ratio
                NewSize = New Size(PhotoW, PhotoH)
            Else
                Ratio = PhotoH / PhotoW
                PhotoH = txtResizePx.Text
                PhotoW = PhotoH / Ratio
                NewSize = New Size(PhotoW, PhotoH)
            End If
            Return NewSize
        Catch ex As Exception
            ' A non-numeric txtResizePx lands here. After the message, the function ends without
            ' Return, giving an empty Size, which the Bitmap constructor in Timer1_Tick rejects,
            ' so that copy is logged as an error and marked done.
            MsgBox("Error Resizing Image to Copy")
        End Try
    End Function

    ''' <summary>
    ''' OnCreated and OnChanged read chkPrefix and both boxes on each event, so a change applies
    ''' from the next file.
    ''' </summary>
    Private Sub chkPrefix_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrefix.CheckedChanged
        txtPrefix.Enabled = chkPrefix.Checked
        txtSuffix.Enabled = chkPrefix.Checked
    End Sub

    ''' <summary>
    ''' Each of these checkboxes reruns DestinationOptions so the controls follow at once; their
    ''' checked states themselves are saved only on close.
    ''' </summary>
    Private Sub cbPrint_CheckedChanged(sender As Object, e As EventArgs) Handles cbPrint.CheckedChanged
        DestinationOptions()
    End Sub

    Private Sub cbCopy_CheckedChanged(sender As Object, e As EventArgs) Handles cbCopy.CheckedChanged
        DestinationOptions()
    End Sub

    Private Sub chkResize_CheckedChanged(sender As Object, e As EventArgs) Handles chkResize.CheckedChanged
        DestinationOptions()
    End Sub

End Class
