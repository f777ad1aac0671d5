Imports ClassLibrary1.RichTextBoxPrintCtrl

''' <summary>
''' Each test drives the editor's default Form1 through its buttons and answers the modal dialogs it
''' opens with Dialoghi.Rispondi. Rispondi must be called before the click, because the click
''' returns only after the dialog is closed and the timer's ticks run inside that dialog's message
''' loop. The list of titles it returns fills in during the click and is checked after it.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder in the temp directory for each test instance, under a random name so that tests
    ''' share no files; Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly cartella As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "JalnoVia-" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly editor As JalnoVia.Form1
    Private ReadOnly testo As RichTextBoxPrintCtrl

    Public Sub New()
        ' The default instance, as the program starts it. New leaves it with no current file,
        ' since the test host's own arguments name none.
        JalnoVia.My.MyProject.Forms.Form1 = Nothing
        ' Setting the default instance to Nothing and then reading it makes My.Forms build a new
        ' Form1, so no text or current file carries over from an earlier test.
        editor = JalnoVia.My.MyProject.Forms.Form1
        editor.Show()
        ' Nothing has been typed yet, so this New opens no dialog and needs no answer queued.
        editor.Button15.PerformClick()
        testo = editor.RichTextBoxPrintCtrl1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first so that it cannot answer a dialog of the next test; clearing
        ' the default instances makes the next test get new forms.
        Dialoghi.Ferma()
        JalnoVia.My.MyProject.Forms.Formricerca = Nothing
        JalnoVia.My.MyProject.Forms.Form2 = Nothing
        JalnoVia.My.MyProject.Forms.Form1 = Nothing
        IO.Directory.Delete(cartella, True)
    End Sub

    Private Function Percorso(nome As String) As String
        Return IO.Path.Combine(cartella, nome)
    End Function

    ' Types at the caret, as a user does: this sets the control's Modified flag.
    Private Sub Scrivi(parole As String)
        testo.SelectedText = parole
    End Sub

    <Fact>
    Public Sub NuovoChiedePrimaSeIlTestoEModificato()
        Scrivi("bozza")
        ' No keeps the typed text; after Yes, the second click clears it and sets the new-document
        ' title.
        Dim titoli As List(Of String) = Rispondi(Premi("No"))
        editor.Button15.PerformClick()
        Assert.Equal({"Documento non salvato"}, titoli)
        Assert.Equal("bozza", testo.Text)

        Rispondi(Premi("Yes"))
        editor.Button15.PerformClick()
        Assert.Equal("", testo.Text)
        Assert.Equal("Nuovo documento - JalnoVia", editor.Text)
    End Sub

    <Fact>
    Public Sub ApriCaricaRtfConLaFormattazioneEAltroComeTesto()
        ' doc.rtf holds real RTF and nota.txt holds RTF markup under a .txt name; the last step
        ' shows that the extension picks the format, since the markup comes back as plain
        ' characters.
        IO.File.WriteAllText(Percorso("doc.rtf"), "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\b grassetto\b0  e no\par}")
        IO.File.WriteAllText(Percorso("nota.txt"), "{\rtf1 \b non rtf}")
        Scrivi("bozza")
        ' Yes to discarding the draft, then Cancel in the open dialog: the draft stays, so
        ' cancelling the file choice stops the whole command.
        Dim titoli As List(Of String) = Rispondi(Premi("Yes"), Premi("Cancel"))
        editor.Button17.PerformClick()
        Assert.Equal({"Documento non salvato", "Apri documento..."}, titoli)
        Assert.Equal("bozza", testo.Text)

        Rispondi(Premi("Yes"), Scegli(Percorso("doc.rtf"), "Open"))
        editor.Button17.PerformClick()
        Assert.StartsWith("grassetto e no", testo.Text)
        testo.Select(0, 1)
        Assert.True(testo.SelectionFont.Bold)
        Assert.Equal("JalnoVia - " & Percorso("doc.rtf"), editor.Text)

        ' Only one answer is queued: the loaded file has not been edited, so no unsaved-document
        ' question comes first.
        Rispondi(Scegli(Percorso("nota.txt"), "Open"))
        editor.Button17.PerformClick()
        Assert.Equal("{\rtf1 \b non rtf}", testo.Text)
    End Sub

    <Fact>
    Public Sub SalvaScriveIlFileCorrenteNelSuoFormatoEPoiNonChiede()
        IO.File.WriteAllText(Percorso("doc.rtf"), "{\rtf1\ansi uno\par}")
        IO.File.WriteAllText(Percorso("nota.txt"), "uno")
        Rispondi(Scegli(Percorso("doc.rtf"), "Open"))
        editor.Button17.PerformClick()
        testo.Select(testo.TextLength, 0)
        Scrivi(" due")
        ' With a current file, Save opens no dialog. The timer from the last Rispondi is still
        ' running with its answer used, so an unexpected dialog here would be closed rather than
        ' block the test.
        editor.Button16.PerformClick()
        Dim scritto As String = IO.File.ReadAllText(Percorso("doc.rtf"))
        Assert.StartsWith("{\rtf", scritto)
        Assert.Contains("due", scritto)
        ' Saved, so New clears it without asking.
        Assert.Empty(Rispondi())
        editor.Button15.PerformClick()
        Assert.Equal("", testo.Text)

        Rispondi(Scegli(Percorso("nota.txt"), "Open"))
        editor.Button17.PerformClick()
        testo.Select(testo.TextLength, 0)
        Scrivi(" perché")
        editor.Button16.PerformClick()
        ' Compared as bytes: GetBytes adds no byte-order mark and é takes two bytes in UTF-8, so a
        ' BOM or another encoding makes the arrays differ.
        Assert.Equal(Text.Encoding.UTF8.GetBytes("uno perché"), IO.File.ReadAllBytes(Percorso("nota.txt")))
    End Sub

    <Fact>
    Public Sub SalvaSenzaFileVaASalvaConNome()
        Scrivi("prima riga")
        ' With no current file, Save opens Save As; the .rtf name makes it write RTF, while the
        ' .txt name below gives the bare text.
        Rispondi(Scegli(Percorso("doc.rtf"), "Save"))
        editor.Button16.PerformClick()
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(Percorso("doc.rtf")))
        Assert.Equal("JalnoVia - " & Percorso("doc.rtf"), editor.Text)

        editor.Button15.PerformClick()
        Scrivi("solo testo")
        Rispondi(Scegli(Percorso("nota.txt"), "Save"))
        editor.Button16.PerformClick()
        Assert.Equal("solo testo", IO.File.ReadAllText(Percorso("nota.txt")))
    End Sub

    <Fact>
    Public Sub ChiudereChiedeSoloSeIlTestoNonESalvato()
        ' An untouched document closes without asking.
        Dim titoli As List(Of String) = Rispondi()
        ' Checked right after Close, since any dialog that Close opened would have been noted
        ' before it returned.
        editor.Close()
        Assert.Empty(titoli)

        ' The closed form is disposed, so reading the default instance again gives a new Form1.
        Dim secondo As JalnoVia.Form1 = JalnoVia.My.MyProject.Forms.Form1
        secondo.Show()
        secondo.Button15.PerformClick()
        secondo.RichTextBoxPrintCtrl1.SelectedText = "da non perdere"
        ' A cancelled Save As writes nothing, so closing still asks; Yes then saves.
        Rispondi(Premi("Cancel"))
        secondo.Button16.PerformClick()
        ' Yes, then a cancelled Save As, keeps the form and its text.
        Rispondi(Premi("Yes"), Premi("Cancel"))
        secondo.Close()
        Assert.False(secondo.IsDisposed)
        ' This time Save As names a file, so the close goes through and the text is written there.
        titoli = Rispondi(Premi("Yes"), Scegli(Percorso("salvato.txt"), "Save"))
        secondo.Close()
        Assert.Equal({"Documento non salvato", "Salva file"}, titoli)
        Assert.Equal("da non perdere", IO.File.ReadAllText(Percorso("salvato.txt")))
    End Sub

    <Fact>
    Public Sub IlCarattereSceltoVaAllaSelezione()
        Scrivi("parole")
        testo.SelectAll()
        Dim scelto As String = Nothing
        ' Picks, in the list of families, one other than the current one.
        Rispondi(Sub(dialogo)
                     For Each controllo As Control In dialogo.Controls
                         Dim famiglie As ListBox = TryCast(controllo, ListBox)
                         If famiglie IsNot Nothing AndAlso famiglie.Items.Contains(testo.SelectionFont.Name) Then
                             scelto = famiglie.Items.Cast(Of String)().First(Function(nome) nome <> testo.SelectionFont.Name)
                             famiglie.SelectedItem = scelto
                         End If
                     Next
                     Premi("OK")(dialogo)
                 End Sub)
        editor.Button2.PerformClick()
        Assert.NotNull(scelto)
        Assert.Equal(scelto, testo.SelectionFont.Name)
    End Sub

    <Fact>
    Public Sub SelezionaTutto()
        Scrivi("uno due tre")
        testo.Select(2, 0)
        editor.Button3.PerformClick()
        Assert.Equal(0, testo.SelectionStart)
        Assert.Equal(testo.TextLength, testo.SelectionLength)
    End Sub

    <Fact>
    Public Sub AnnullaERipristinaLUltimaModifica()
        testo.Text = "uno"
        testo.Select(3, 0)
        Scrivi(" due")
        ' Button4 undoes only the typed " due"; Button5 redoes it.
        editor.Button4.PerformClick()
        Assert.Equal("uno", testo.Text)
        editor.Button5.PerformClick()
        Assert.Equal("uno due", testo.Text)
    End Sub

    <Fact>
    Public Sub TagliaCopiaEIncollaPassanoPerGliAppunti()
        Scrivi("uno due")
        testo.Select(0, 3)
        ' Button7 copies, Button6 cuts and Button8 pastes; copy and cut both leave "uno" on the
        ' clipboard, so the paste appends it.
        editor.Button7.PerformClick()
        Assert.Equal("uno", Clipboard.GetText())
        editor.Button6.PerformClick()
        Assert.Equal(" due", testo.Text)
        testo.Select(testo.TextLength, 0)
        editor.Button8.PerformClick()
        ' Mono's paste ends the pasted text with a paragraph mark.
        Assert.Equal(" dueuno", testo.Text.TrimEnd(ControlChars.Lf))
    End Sub

    <Fact>
    Public Sub AllineaLaSelezione()
        Scrivi("riga")
        ' The caret sits after the word with nothing selected, so each alignment applies to its
        ' paragraph: Button10 centre, Button11 right, Button9 left.
        editor.Button10.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, testo.SelectionAlignment)
        editor.Button11.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, testo.SelectionAlignment)
        editor.Button9.PerformClick()
        Assert.Equal(HorizontalAlignment.Left, testo.SelectionAlignment)
    End Sub

    <Fact>
    Public Sub UnFileCheNonEImmagineDaUnMessaggio()
        IO.File.WriteAllText(Percorso("nota.txt"), "non immagine")
        ' Button20 opens a file dialog and then, for a file that is not an image, a message box
        ' with the same title; both titles are noted in order.
        Dim titoli As List(Of String) = Rispondi(Scegli(Percorso("nota.txt"), "Open"), Premi("OK"))
        editor.Button20.PerformClick()
        Assert.Equal({"Inserisci immagine", "Inserisci immagine"}, titoli)
    End Sub

    <Fact>
    Public Sub TrovaSelezionaUnaOccorrenzaAllaVoltaPoiLoDice()
        Scrivi("uno due uno")
        testo.Select(0, 0)
        ' Button21 shows the search form without blocking, so no answer is queued. Traced on "uno
        ' due uno" (11 characters): the first search starts at 0 and selects 0 to 3, the second
        ' starts at 3 and finds 8, and the third starts at 8+3=11, which is not below the length,
        ' so only the message box comes.
        editor.Button21.PerformClick()
        Dim ricerca As JalnoVia.Formricerca = JalnoVia.My.MyProject.Forms.Formricerca
        Assert.True(ricerca.Visible)
        ' An empty field finds nothing.
        ricerca.Button1.PerformClick()
        Assert.Equal(0, testo.SelectionLength)

        ricerca.TextBox1.Text = "uno"
        ricerca.Button1.PerformClick()
        Assert.Equal({0, 3}, {testo.SelectionStart, testo.SelectionLength})
        ricerca.Button1.PerformClick()
        Assert.Equal({8, 3}, {testo.SelectionStart, testo.SelectionLength})
        Dim titoli As List(Of String) = Rispondi(Premi("OK"))
        ricerca.Button1.PerformClick()
        Assert.Equal({"Trova"}, titoli)
    End Sub

    <Fact>
    Public Sub InformazioniMostraNomeEVersione()
        editor.Button22.PerformClick()
        Dim informazioni As JalnoVia.Form2 = JalnoVia.My.MyProject.Forms.Form2
        Assert.True(informazioni.Visible)
        ' Version.ToString(2) keeps only major and minor, so this holds for any build numbered
        ' 2.0.
        Assert.Equal("JalnoVia 2.0", informazioni.Label1.Text)
        informazioni.Button1.PerformClick()
        Assert.True(informazioni.IsDisposed)
    End Sub

    ' Counts, on each preview page, the bands of rows that hold ink: one band a line of text.
    Private Function RigheInAnteprima() As List(Of Integer)
        ' PreviewPrintController renders the pages of PrintDocument1 to images instead of a
        ' printer, one PreviewPageInfo per page.
        Dim anteprima As New Printing.PreviewPrintController()
        editor.PrintDocument1.PrintController = anteprima
        editor.PrintDocument1.Print()
        Dim righe As New List(Of Integer)
        For Each pagina As Printing.PreviewPageInfo In anteprima.GetPreviewPageInfo()
            Using immagine As New Bitmap(pagina.Image)
                Dim bande As Integer = 0
                Dim inchiostroPrima As Boolean = False
                For y As Integer = 0 To immagine.Height - 1
                    Dim inchiostro As Boolean = False
                    ' Every second column is sampled; a row counts as ink once one pixel in it is
                    ' mostly opaque and darker than mid-brightness.
                    For x As Integer = 0 To immagine.Width - 1 Step 2
                        Dim colore As Color = immagine.GetPixel(x, y)
                        If colore.A > 128 AndAlso colore.GetBrightness() < 0.5 Then inchiostro = True : Exit For
                    Next
                    ' A band starts where an inked row follows a blank one, so two lines count
                    ' apart only when blank rows separate them.
                    If inchiostro AndAlso Not inchiostroPrima Then bande += 1
                    inchiostroPrima = inchiostro
                Next
                righe.Add(bande)
            End Using
        Next
        Return righe
    End Function

    <Fact>
    Public Sub LAnteprimaMostraOgniRigaUnaVoltaSuQuantePagineServono()
        testo.Text = "RIGA 1"
        Assert.Equal({1}, RigheInAnteprima())

        ' 120 lines joined by bare line feeds, where Print breaks paragraphs; the sum of 120 shows
        ' that no line is lost or drawn twice at a page break.
        testo.Text = String.Join(vbLf, Enumerable.Range(1, 120).Select(Function(n) "RIGA " & n))
        Dim righe As List(Of Integer) = RigheInAnteprima()
        Assert.True(righe.Count > 1)
        Assert.Equal(120, righe.Sum())
    End Sub
End Class
