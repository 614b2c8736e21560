' Merges the per-village Adangal PDFs into one encrypted output file, stamps page numbers and a
' watermark, and shows progress in a small borderless dialog. The constructor reads settings from
' the INI file and empties the temporary folders. MergeAdangal collects the matching files and
' hands each one to AddPdf, which copies its pages into an already open iTextSharp Document.
' Progress goes through UpdateDialog to BackgroundWorker1's ProgressChanged handler and then to
' PG. blnExit is set by the Cancel button and is checked inside the long loops, so they stop
' between files or pages.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports lanbeTra.clsFileOP
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Threading
Imports CalroNia.Modern.modGen
Imports CalroNia.Modern.clsDB
Imports System.Collections.ObjectModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWait
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWait))
        Me.PG = New Telerik.WinControls.UI.RadProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.lblStatus = New Telerik.WinControls.UI.RadLabel()
        Me.cmdStart = New DevComponents.DotNetBar.ButtonX()
        Me.chkExp = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.PG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PG
        '
        Me.PG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PG.Location = New System.Drawing.Point(22, 56)
        Me.PG.Name = "PG"
        Me.PG.Size = New System.Drawing.Size(333, 21)
        Me.PG.TabIndex = 0
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(272, 83)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(83, 27)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "&Cancel"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(22, 25)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(316, 25)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Click Start to Proceed / Click Cancel to Exit"
        '
        'cmdStart
        '
        Me.cmdStart.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStart.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdStart.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdStart.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdStart.Location = New System.Drawing.Point(172, 83)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(83, 27)
        Me.cmdStart.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdStart.TabIndex = 3
        Me.cmdStart.Text = "&Start"
        '
        'chkExp
        '
        Me.chkExp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkExp.Location = New System.Drawing.Point(22, 83)
        Me.chkExp.Name = "chkExp"
        Me.chkExp.Size = New System.Drawing.Size(125, 18)
        Me.chkExp.TabIndex = 4
        Me.chkExp.Text = "&Open after Exporting"
        Me.chkExp.Visible = False
        '
        'frmWait
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(370, 140)
        Me.Controls.Add(Me.chkExp)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.PG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(370, 140)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(370, 140)
        Me.Name = "frmWait"
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MaxSize = New System.Drawing.Size(370, 140)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Records"
        CType(Me.PG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PG As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cmdStart As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkExp As Telerik.WinControls.UI.RadCheckBox

    ''' <summary>
    ''' Shown lowercases and trims this value, so it must be set before the form is shown. "pdf",
    ''' "import" and any text containing "natham" each pick different label or checkbox behaviour.
    ''' </summary>
    Public sTask As String
    ''' <summary>
    ''' A value of 2 restricts the merge to files ending in "Adangall.pdf" and adds "Nanchai &amp;
    ''' Poromboke" to the status messages.
    ''' </summary>
    Public iD_Adangal As Byte
    Public i_Vol As Byte
    Public i_SFNo As Integer
    Public blnExit As Boolean = False
    Public sTemplateDir As String = ""
    Public blnPu As Boolean = False
    Public blnNa As Boolean = False
    Public blnPo As Boolean = False
    Public blnMana As Boolean = False
    Public blnMob As Boolean = False
    Public blnAllThree As Boolean = False
    Public strPunchai As String = ""
    Public strNanchai As String = ""

    ''' <summary>
    ''' Built once, when the form is created, from Fasli and the current time. It names a folder
    ''' under the DV folder, which Clear_Files empties, and Add_Blank_AdangalSet_New reads its
    ''' Blanks\Blank.pdf.
    ''' </summary>
    Dim sGUID As String = "DV\RJ-" & Fasli & "-" & Format(Now, "yy-MM-dd-mm-ss")
    Dim cF As New lanbeTra.clsFileOP
    Dim intRowHeight As Integer = 24
    Dim intNoOfLines As Integer = 24
    Dim iXPageNo As Integer = 4, iRow As Integer = 2, iASC As Integer = 65
    Private blnMultVols As Boolean = False
    Public blnNatham As Boolean = False

    ''' <summary>
    ''' Val turns a non-numeric INI value into 0, so only a positive number such as "1" turns this
    ''' on.
    ''' </summary>
    Private blnPageWiseTotal As Boolean = Val(cIni.IniRead(sINI, "Adangal", "PagewiseTotal", "0")) > 0
    Private sFileCreatedOn As String = ""

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The current defaults are passed as fallbacks. A stored 0 or a negative number is reset
        ' to 24 by the guards below.
        intRowHeight = cIni.IniRead(sINI, "Adangal", "RowHeight", intRowHeight)
        intNoOfLines = cIni.IniRead(sINI, "Adangal", "NoOfLines", intNoOfLines)

        ' Later code concatenates subfolder names such as "Adangal\" straight onto sTemplateDir,
        ' so the path passes through AddSlash with a backslash.
        sTemplateDir = cGen.AddSlash(cIni.IniRead(sINI, "CalroNia", "TempDir", cF.GetTempDir), "\")
        If Not (intRowHeight > 0) Then intRowHeight = 24
        If Not (intNoOfLines > 0) Then intNoOfLines = 24
        ' #######################################################################################
        ' Add any initialization after the InitializeComponent() call.
        Clear_Files()
    End Sub

    Private Sub frmWait_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Clear_Files()
        Me.Dispose()
    End Sub

    Private Sub frmWait_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If sTask.ToLower.Trim = "pdf" Then
            lblStatus.Text = "Adangal Export. Click Start to continue ..."
            ' Tag is an Object. In VB, an unset (Nothing) Tag compares equal to "", so the box is
            ' shown and checked unless the caller puts non-empty text in Tag.
            chkExp.Visible = (chkExp.Tag = "")
            chkExp.Checked = (chkExp.Tag = "")
        ElseIf sTask.ToLower.Trim = "import" Then
            lblStatus.Text = "A-Reg Import. Click Start to continue ..."
        ElseIf sTask.ToLower.Trim.Contains("natham") Then
            chkExp.Visible = False
        End If
    End Sub

    Private Sub Clear_Files()
        ' Each failing file operation is skipped, so a locked or missing folder does not stop the
        ' form from being created.
        On Error Resume Next
        Dim sTempAdanDir As String = sTemplateDir & "Adangal\" & VillCode, sTempDir As String = sTemplateDir & "Exported"
        ' #################################################
        If cF.FolderIsExists(sTempDir) Then
            ' Existing PDFs from an earlier run are removed; a missing folder is created so later
            ' writes have a target.
            cF.DeleteFiles(sTempDir, "*.pdf")
        Else
            cF.CreateDirectory(sTempDir, False)
        End If
        If cF.FolderIsExists(sTempAdanDir) Then
            cF.DeleteFiles(sTempAdanDir, "*.pdf")
        Else
            cF.CreateDirectory(sTempAdanDir, False)
        End If
        If cF.FolderIsExists(sTemplateDir & "DV") Then
            cF.DeleteDirectory(sTemplateDir & "DV", "*.*")
        Else
            cF.CreateDirectory(sTemplateDir & "DV", False)
        End If
        ' Runs whether the DV tree was just deleted or just created, and clears any files still
        ' left in it using the variant that continues past errors.
        If cF.FolderIsExists(sTemplateDir & "DV") Then cF.DeleteFiles_ResumeErr(sTemplateDir & "DV", "*.*")
    End Sub

    ''' <summary>
    ''' When blnMerge is False, AddPdf copies only the first page of each source file; when it is
    ''' True, every page is copied.
    ''' </summary>
    Private Sub MergeAdangal(ByVal sOutPDF As String, Optional ByVal blnMerge As Boolean = False)
        ' blnMerge Means one Village Nanja + one Village Punja
        Dim sArray As ReadOnlyCollection(Of String)
        Dim oPDF As Document = Nothing ' Single Document, Many Pages
        Dim oWriter As PdfWriter = Nothing ' Writer to write document

        If blnExit Then Exit Sub
        ' The pattern is "*<Fasli>*.pdf", or "*<Fasli>*Adangall.pdf" when iD_Adangal is 2. Only
        ' the village folder itself is searched.
        sArray = My.Computer.FileSystem.GetFiles(sTemplateDir & "Adangal\" & VillCode,
                                                     FileIO.SearchOption.SearchTopLevelOnly,
                                                     {CStr("*" & Fasli & IIf(iD_Adangal = 2, "*Adangall.pdf", "*.pdf"))})
        oPDF = New Document()
        Try
            ' FileMode.Create overwrites any existing output file.
            oWriter = PdfWriter.GetInstance(oPDF, New FileStream(sOutPDF, FileMode.Create))
            ' Only copying is permitted. AddPdf and AddPageNumber open their sources with the same
            ' password (the pdf_password setting), so the generated PDFs must be protected with it.
            ' True selects the 128-bit key.
            oWriter.SetEncryption(True, ReadSetting("pdf_password", ""), ReadSetting("pdf_password", ""), PdfWriter.AllowCopy)
            oPDF.Open()

            ' The maximum is a file count, not 100. For example, with 5 files the loop reports 1
            ' to 5 and the bar fills at the last file.
            PG.Maximum = sArray.Count
            For i As Integer = 0 To sArray.Count - 1
                ' UpdateDialog also sleeps about 100 ms and pumps messages, which lets a Cancel
                ' click set blnExit while the merge is running.
                UpdateDialog("Merging " & IIf(iD_Adangal = 2, "Nanchai & Poromboke ", "all ") & "Adangal ...", i + 1)
                AddPdf(sArray(i), oPDF, oWriter, blnMerge)
                ' blnExit is checked after each file. A cancelled merge still goes through
                ' Finally, so the pages copied so far are closed into the output file.
                If blnExit Then Exit For
            Next i
            DoEvents()

            If Not blnExit Then
                ' The success message appears only when the merge was not cancelled.
                UpdateDialog(IIf(iD_Adangal = 2, "Nanchai & Poromboke ", "") & "Adangal Created Successfully !", PG.Maximum)

                Msg(IIf(iD_Adangal = 2, "Nanchai & Poromboke ", "") & "Adangal Created Successfully !", False, "", True)
            End If

        Catch oExp As Exception
            ' An exception skips the rest of the loop, but Finally still closes the document and
            ' writer.
            MessageBox.Show(oExp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Close writer
            oPDF.Close()
            If oWriter IsNot Nothing Then oWriter.Close()
            'Dispose writer
            oPDF.Dispose()
            If oWriter IsNot Nothing Then oWriter.Dispose()
            oPDF = Nothing
            oWriter = Nothing
            ' ######################################################################################
            System.GC.Collect()
            releaseObject(oPDF)
            releaseObject(oWriter)

        End Try
    End Sub

    Private Sub addWaterMark()

    End Sub

    Public Sub WatermarkPDF(ByVal sourceFile As String, ByVal destinationPath As String)

    End Sub

    ''' <summary>
    ''' The source is read completely into memory, stamped there, and then written out, so
    ''' strDestPDF may be the same path as strSourcePDF. Stamps go on the under-content layer,
    ''' beneath the existing page content.
    ''' </summary>
    Protected Sub AddPageNumber(ByVal strSourcePDF As String, ByVal strDestPDF As String)
        If blnExit Then Exit Sub
        Try
            Dim bLastPage As Boolean = False
            Dim pageNumber As Integer = 1
            ' This is the right-aligned anchor point for the page number, taken from the INI file
            ' with defaults of 530 and 800.
            Dim f As Single = cIni.IniRead(sINI, "Print", "X", "530")
            Dim fY As Single = cIni.IniRead(sINI, "Print", "Y", "800")
            Dim filebytes = File.ReadAllBytes(strSourcePDF)

            Dim Pdfbytes = System.Text.Encoding.ASCII.GetBytes(ReadSetting("pdf_password", ""))

            Dim fontBlack = FontFactory.GetFont("Arial", 12, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
            Dim fontWhitw = FontFactory.GetFont("Arial", 120, iTextSharp.text.Font.NORMAL, BaseColor.YELLOW)
            Dim bNoWaterMark As Byte = 0
            ' Only a licensed copy can turn off the watermark; otherwise bNoWaterMark stays 0 and
            ' every numbered page gets the watermark.
            If blnLicensed Then bNoWaterMark = cIni.IniRead(sINI, "Print", "NoWaterMark", "0")

            Using stream = New MemoryStream()
                Dim reader = New PdfReader(filebytes, Pdfbytes)
                Using stamper = New PdfStamper(reader, stream)
                    Dim pages = reader.NumberOfPages

                    For i As Integer = 1 To pages
                        ' Pages 1 to 4 and even pages get no stamp. For example, page 5 is
                        ' numbered "1", page 6 is skipped, and page 7 is numbered "2".
                        If i > 4 Then
                            If Not i Mod 2 = 0 Then
                                ColumnText.ShowTextAligned(stamper.GetUnderContent(i), Element.ALIGN_RIGHT,
                                        New Phrase(pageNumber.ToString(), fontBlack),
                                        f, fY, 0)
                                If bNoWaterMark = 0 Then
                                    ' Fasli is drawn in 120-point yellow text at (500, 150),
                                    ' rotated 90 degrees.
                                    ColumnText.ShowTextAligned(stamper.GetUnderContent(i), Element.ALIGN_LEFT,
                                            New Phrase(Fasli, fontWhitw),
                                            500, 150, 90) 'Rotated 90 degree
                                End If
                                pageNumber += 1
                            End If
                        End If

                        If blnExit Then Exit For
                    Next
                End Using
                ' ToArray is called after the stamper's Using block ends, because the stamper
                ' writes the finished PDF only when it closes.
                filebytes = stream.ToArray()
            End Using
            File.WriteAllBytes(strDestPDF, filebytes)
        Catch oExp As Exception
            ' On error the message is shown and strDestPDF is not written.
            Msg(oExp.Message, False, "", True)
        End Try
    End Sub

    Private Sub AddPdf(ByVal sInFilePath As String, ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter, Optional ByVal blnMerging As Boolean = False)
        Dim Pdfbytes = System.Text.Encoding.ASCII.GetBytes(ReadSetting("pdf_password", ""))
        Dim oPdf_Con As PdfContentByte = oPdfWriter.DirectContent
        Dim oPdfRead As New PdfReader(sInFilePath, Pdfbytes)
        Dim n As Integer
        ' Without blnMerging only page 1 of the source is copied; with it, every page is.
        n = IIf(Not blnMerging, 1, oPdfRead.NumberOfPages)

        Dim i As Integer = 0
        While i < n
            i = i + 1
            ' The page size must be set before NewPage so the new page takes the source page's
            ' rotated dimensions.
            oPdfDoc.SetPageSize(oPdfRead.GetPageSizeWithRotation(i))
            oPdfDoc.NewPage()
            Dim page As PdfImportedPage = oPdfWriter.GetImportedPage(oPdfRead, i)

            Dim rotation As Integer = oPdfRead.GetPageRotation(i)
            If rotation = 90 Or rotation = 270 Then
                ' This matrix places rotated pages upright. For a 595x842 page rotated 90, the
                ' rotated size is 842x595 and the point (x, y) maps to (y, 595-x), which fills the
                ' 842x595 page exactly.
                oPdf_Con.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, oPdfRead.GetPageSizeWithRotation(i).Height)
            Else
                oPdf_Con.AddTemplate(page, 1.0F, 0, 0, 1.0F, 0, 0)
            End If
        End While
        ' The writer releases what it holds for this reader before the reader is closed, so each
        ' source file is let go once its pages are imported.
        oPdfWriter.FreeReader(oPdfRead)
        oPdfRead.Close()
    End Sub

    ''' <summary>
    ''' Divides by 1024 twice; for example, 1048576 bytes gives 1.0.
    ''' </summary>
    Private Shared Function ConvertBytesToMegabytes(ByVal bytes As Long) As Double
        Return (bytes / 1024.0F) / 1024.0F
    End Function

    ''' <summary>
    ''' No export work runs here; the handler only honours a pending cancellation. Progress is
    ''' reported from UpdateDialog on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If BackgroundWorker1.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub UpdateDialog(ByVal sMsg As String, ByVal iProg As Integer, Optional ByVal lMilliSecs As Long = 100)
        PG.Text = sMsg
        Me.BackgroundWorker1.ReportProgress(iProg)
        ' A wait of zero or less is replaced by 100 ms.
        SleepNow(IIf(lMilliSecs <= 0, 100, lMilliSecs))
    End Sub

    Private Sub SleepNow(ByVal lMilliSecs As Long)
        System.Threading.Thread.Sleep(IIf(lMilliSecs <= 0, 100, lMilliSecs))
        ' The sleep blocks the UI thread, so DoEvents afterwards repaints the dialog and processes
        ' queued clicks such as Cancel.
        DoEvents()
    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Value1 takes the raw reported number, which matches the file-count maximum set in
        ' MergeAdangal.
        Me.PG.Value1 = e.ProgressPercentage
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' The flag is raised first so running loops stop. A non-empty Tag keeps the form open
        ' after that, so a running merge can finish its cleanup.
        blnExit = True
        If cmdExit.Tag <> "" Then Exit Sub
        MousePointer(0)
        BackgroundWorker1.Dispose()
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As  _
        System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles BackgroundWorker1.RunWorkerCompleted
        ' Both buttons are re-enabled once the worker reports completion.
        cmdExit.Enabled = True
        cmdStart.Enabled = True
    End Sub

    ''' <summary>
    ''' When Cert.pdf exists, its first page is added, followed by two blank pages; when it is
    ''' missing, nothing is added.
    ''' </summary>
    Private Sub Add_Adangal_Preface(ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter)
        '
        If cF.FileIsExists(cGen.AppPath + "PDFs\Cert.pdf") Then
            AddPdf(cGen.AppPath + "PDFs\Cert.pdf", oPdfDoc, oPdfWriter)
            Add_WhitePage(oPdfDoc, oPdfWriter, 2)
        End If
    End Sub

    Private Sub Add_WhitePage(ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter, Optional ByVal iNoOfPages As Byte = 1)
        'Blank_Page.pdf
        If cF.FileIsExists(cGen.AppPath + "PDFs\Blank_Page.pdf") Then
            ' Each pass adds the first page of Blank_Page.pdf, so iNoOfPages 0 adds nothing.
            For i As Integer = 1 To iNoOfPages
                AddPdf(cGen.AppPath + "PDFs\Blank_Page.pdf", oPdfDoc, oPdfWriter)
            Next
        End If
    End Sub

    Private Sub Add_Blank_AdangalSet(ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter, Optional ByVal iNoOfSet As Byte = 1)
        'Adangal_BE.pdf, Adangal_BO.pdf
        For i As Integer = 1 To iNoOfSet
            ' Each set adds the first page of the BE file and then the BO file; either one is
            ' skipped if its file is missing.
            If cF.FileIsExists(cGen.AppPath + "PDFs\Adangal_BE.pdf") Then
                AddPdf(cGen.AppPath + "PDFs\Adangal_BE.pdf", oPdfDoc, oPdfWriter)
            End If
            If cF.FileIsExists(cGen.AppPath + "PDFs\Adangal_BO.pdf") Then
                AddPdf(cGen.AppPath + "PDFs\Adangal_BO.pdf", oPdfDoc, oPdfWriter)
            End If
        Next
    End Sub

    Private Sub Add_Blank_AdangalSet_New(ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter, Optional ByVal iNoOfSet As Byte = 1)
        Dim sPDFFileName As String = sTemplateDir & sGUID + "\Blanks\Blank.pdf"
        For i As Integer = 1 To iNoOfSet
            If cF.FileIsExists(sPDFFileName) Then
                ' True copies every page of this run's generated blank file, once per requested
                ' set.
                AddPdf(sPDFFileName, oPdfDoc, oPdfWriter, True)
            End If
        Next
    End Sub

End Class
