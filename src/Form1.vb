''' <summary>
''' Hosts a rich text editor that loads, saves, prints and formats a document held in
''' RichTextBoxPrintCtrl1. At load, a file path passed on the command line is opened through Apri.
''' The open and save handlers share currentFile, the path on disk, where "" marks a new, unsaved
''' document. Files ending in .rtf (in any letter case) go through the control's rich text load and
''' save, and every other file is read or written as plain text. Two dirty flags are kept: the
''' control's Modified property, checked by New and Open, and boolModified, set by each text change
''' and checked on close; every load and save clears both.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Holds the raw command-line argument string with any surrounding quotes removed, or "" when
    ''' the program starts without arguments.
    ''' </summary>
    Dim Parametri As String = ""
    Private currentFile As String
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Parametri = Command()
        If Parametri.Length > 1 AndAlso Parametri.StartsWith("""") AndAlso Parametri.EndsWith("""") Then
            ' Command() returns the raw argument string. A path wrapped in double quotes, as the
            ' shell passes one that holds a space, loses them; a plain path is kept as it is.
            Parametri = Parametri.Substring(1, Parametri.Length - 2)
        End If
        Apri()
    End Sub

    Private Sub Apri()
        ' With no argument, or a path that does not exist, nothing is loaded, but the path, flags
        ' and title below are still set from Parametri.
        If Parametri <> "" Then
            If System.IO.File.Exists(Parametri) Then
                Dim estensione As String
                estensione = System.IO.Path.GetExtension(Parametri)
                ' Upper-casing makes the match ignore case: "Nota.Rtf" gives ".RTF" and loads as
                ' rich text, while "nota.txt" or a name with no extension (GetExtension returns
                ' "") falls to plain text.
                estensione = estensione.ToUpper

                Select Case estensione
                    Case ".RTF"
                        RichTextBoxPrintCtrl1.LoadFile(Parametri, RichTextBoxStreamType.RichText)
                    Case Else
                        Dim f As New System.IO.StreamReader(Parametri)
                        RichTextBoxPrintCtrl1.Text = f.ReadToEnd
                        f.Close()
                        f = Nothing
                        ' Places the caret at the start of the loaded text with nothing selected.
                        RichTextBoxPrintCtrl1.SelectionStart = 0
                        RichTextBoxPrintCtrl1.SelectionLength = 0
                End Select
            End If
        End If
        currentFile = Parametri
        ' Assigning the content raises TextChanged, which sets boolModified, so both flags are
        ' cleared only after loading; clearing them earlier would make a freshly opened file look
        ' unsaved on close.
        RichTextBoxPrintCtrl1.Modified = False
        Me.Text = "JalnoVia - " & currentFile
        boolModified = False
    End Sub

    ''' <summary>
    ''' Index of the first character not yet printed, carried from one PrintPage call to the next
    ''' within a print job.
    ''' </summary>
    Private checkPrint As Integer
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Reset at the start of each job, so a later job begins at the first character instead of
        ' where the previous one ended.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Prints from checkPrint to the end of the text on this page, and the returned value
        ' becomes the start of the next page. Example: with 5000 characters, a first page
        ' returning 1800 sets HasMorePages, the next page starts at 1800, and a return of 5000
        ' ends the job.
        checkPrint = RichTextBoxPrintCtrl1.Print( _
                                checkPrint, RichTextBoxPrintCtrl1.TextLength, e)

        ' Check for more pages 

        If checkPrint < RichTextBoxPrintCtrl1.TextLength Then
            ' Print another page 
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        PageSetupDialog1.ShowDialog()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The document prints only when the print dialog is confirmed; cancelling prints nothing.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Set by every text change, including changes made by loading or clearing; only the close
    ''' check reads it.
    ''' </summary>
    Private boolModified As Boolean = False
    Private Sub RichTextBoxPrintCtrl1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBoxPrintCtrl1.TextChanged
        boolModified = True
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If boolModified Then
            Dim i As Integer

            i = MessageBox.Show("Il documento non è stato salvato. Desideri salvarlo?", "Documento non salvato", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' MessageBox.Show returns a DialogResult, which is stored in an Integer and compared
            ' with Yes; answering No lets the form close and discards the edits.
            If i = DialogResult.Yes Then
                ' Yes saves through the Save handler, which shows Save As when no file is set. A
                ' Save As that is cancelled writes nothing, so the form stays open.
                Button16_Click(Me, e)
                If boolModified Then e.Cancel = True
            End If
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            ' Applies the chosen font to the selection, or to text typed next at the caret when
            ' nothing is selected.
            RichTextBoxPrintCtrl1.SelectionFont = FontDialog1.Font
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        RichTextBoxPrintCtrl1.SelectAll()
        ' Focus returns to the editor so that the selection shows and keystrokes act on it.
        RichTextBoxPrintCtrl1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RichTextBoxPrintCtrl1.Undo()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        RichTextBoxPrintCtrl1.Redo()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        RichTextBoxPrintCtrl1.Cut()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        RichTextBoxPrintCtrl1.Copy()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        RichTextBoxPrintCtrl1.Paste()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The indent is set before bullets are turned on, so the new bullets use the 10-pixel gap.
        RichTextBoxPrintCtrl1.BulletIndent = 10
        RichTextBoxPrintCtrl1.SelectionBullet = True
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        RichTextBoxPrintCtrl1.SelectionBullet = False
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' New asks only when the control's Modified flag is set; answering No leaves the text, the
        ' file and the title unchanged.
        If RichTextBoxPrintCtrl1.Modified Then
            Dim i As Integer
            i = MessageBox.Show("Il documento non è stato salvato, continuare senza salvarlo?", "Documento non salvato", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If i = DialogResult.Yes Then
                RichTextBoxPrintCtrl1.Clear()
            Else
                Exit Sub
            End If
        Else
            RichTextBoxPrintCtrl1.Clear()
        End If
        ' The empty path marks the document as unsaved, so the next Save is routed to Save As.
        currentFile = ""
        Me.Text = "Nuovo documento - JalnoVia"
    End Sub


    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' With no file set yet, Save behaves as Save As through Button1_Click.
        If currentFile = "" Then
            Button1_Click(Me, e)
        Else
            Dim estensione As String
            estensione = System.IO.Path.GetExtension(currentFile)
            estensione = estensione.ToUpper
            Select Case estensione
                Case ".RTF"
                    ' SaveFile given only a path writes rich text, matching the way .rtf files are
                    ' loaded.
                    RichTextBoxPrintCtrl1.SaveFile(currentFile)
                Case Else
                    ' Every other extension is written as the control's plain Text, overwriting
                    ' the file and dropping fonts, colours and images.
                    Dim f As New System.IO.StreamWriter(currentFile)
                    f.Write(RichTextBoxPrintCtrl1.Text)
                    f.Close()
                    f = Nothing
                    RichTextBoxPrintCtrl1.SelectionStart = 0
                    RichTextBoxPrintCtrl1.SelectionLength = 0
            End Select
            ' Both dirty flags are cleared once the file is written, whatever its format.
            RichTextBoxPrintCtrl1.Modified = False
            boolModified = False
            Me.Text = "JalnoVia - " & currentFile
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveFileDialog1.Title = "Salva file"
        ' DefaultExt is added to a name typed without an extension, so "lettera" is saved as
        ' "lettera.rtf" in rich text.
        SaveFileDialog1.DefaultExt = "rtf"
        SaveFileDialog1.Filter = "Rich Text Files|*.rtf|All Files|*.*"
        SaveFileDialog1.FilterIndex = 1
        ' Cleared before the dialog opens, so a cancelled dialog leaves it "" and the early exit
        ' below fires instead of reusing the name from an earlier save.
        SaveFileDialog1.FileName = ""

        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName = "" Then
            Exit Sub
        End If

        Dim estensione As String
        estensione = System.IO.Path.GetExtension(SaveFileDialog1.FileName)
        estensione = estensione.ToUpper

        Select Case estensione
            Case ".RTF"
                RichTextBoxPrintCtrl1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
            Case Else
                Dim f As New System.IO.StreamWriter(SaveFileDialog1.FileName)
                f.Write(RichTextBoxPrintCtrl1.Text)
                f.Close()
                f = Nothing
                RichTextBoxPrintCtrl1.SelectionStart = 0
                RichTextBoxPrintCtrl1.SelectionLength = 0
        End Select
        ' Save As adopts the chosen path, so later Save calls write to it.
        currentFile = SaveFileDialog1.FileName
        RichTextBoxPrintCtrl1.Modified = False
        boolModified = False
        Me.Text = "JalnoVia - " & currentFile
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If RichTextBoxPrintCtrl1.Modified Then
            Dim i As Integer
            i = MessageBox.Show("Il documento non è stato salvato, continuare senza salvarlo?", "Documento non salvato", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering Yes goes on to Open and discards the unsaved edits.
            If i = DialogResult.No Then
                Exit Sub
            Else
                OpenFile()
            End If
        Else
            OpenFile()
        End If

    End Sub
    Private Sub OpenFile()
        OpenFileDialog1.Title = "Apri documento..."
        OpenFileDialog1.DefaultExt = "rtf"

        OpenFileDialog1.Filter = "Rich Text Files|*.rtf|All Files|*.*"
        OpenFileDialog1.FilterIndex = 1
        ' Cleared so that a cancelled dialog yields "" and the current document stays as it is.
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then Exit Sub

        Dim estensione As String
        estensione = System.IO.Path.GetExtension(OpenFileDialog1.FileName)
        estensione = estensione.ToUpper
        Select Case estensione
            Case ".RTF"
                RichTextBoxPrintCtrl1.LoadFile(OpenFileDialog1.FileName, RichTextBoxStreamType.RichText)
            Case Else
                Dim f As New System.IO.StreamReader(OpenFileDialog1.FileName)
                RichTextBoxPrintCtrl1.Text = f.ReadToEnd
                f.Close()
                f = Nothing
                RichTextBoxPrintCtrl1.SelectionStart = 0
                RichTextBoxPrintCtrl1.SelectionLength = 0
        End Select
        currentFile = OpenFileDialog1.FileName
        RichTextBoxPrintCtrl1.Modified = False
        Me.Text = "JalnoVia - " & currentFile
        ' Cleared after the load has raised TextChanged, so the newly opened file counts as saved.
        boolModified = False
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog2.ShowDialog()
        RichTextBoxPrintCtrl1.SelectionColor = ColorDialog2.Color
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Each click shifts the selected paragraphs' indent by 40 pixels; Button19 shifts it the
        ' same amount the other way.
        RichTextBoxPrintCtrl1.SelectionIndent = RichTextBoxPrintCtrl1.SelectionIndent - 40
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        RichTextBoxPrintCtrl1.SelectionIndent = RichTextBoxPrintCtrl1.SelectionIndent + 40
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Inserisci immagine"
        OpenFileDialog1.DefaultExt = "rtf"
        OpenFileDialog1.Filter = "Tutti i file|*.*|Bitmap|*.bmp|JPEG|*.jpg|GIF|*.gif|PNG|*.png"
        ' Index 1 selects the first filter, "Tutti i file", so every file is listed; a file that
        ' is not an image fails in Image.FromFile and reaches the error message.
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then
            Exit Sub
        End If

        Try
            Dim image As Image
            image = Image.FromFile(OpenFileDialog1.FileName)
            ' The image is inserted by pasting it as a bitmap through the system clipboard, which
            ' replaces whatever the clipboard held. The clipboard keeps its own copy, so the image
            ' and its file are released after the paste.
            Clipboard.SetDataObject(image, True)
            Dim format As DataFormats.Format
            format = DataFormats.GetFormat(DataFormats.Bitmap)
            ' If the control does not accept a bitmap, nothing is inserted and no message is
            ' shown.
            If RichTextBoxPrintCtrl1.CanPaste(format) Then
                RichTextBoxPrintCtrl1.Paste(format)
            End If
            image.Dispose()
        Catch ex As Exception
            MessageBox.Show("Impossibile inserire l'immagine selezionata", "Inserisci immagine", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Show opens the search form without blocking, so editing can continue while it is open.
        Formricerca.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Opens Form2 without blocking, in the same way as the search form.
        Form2.Show()
    End Sub
End Class
