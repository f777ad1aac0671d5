Namespace Global.ClassLibrary1.RichTextBoxPrintCtrl
    ''' <summary>
    ''' The editor's text box: a RichTextBox that can also print its text, one page at a time.
    ''' </summary>
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom on the page of e, inside its margins, in the control's Font,
        ''' and returns the index of the first character that did not fit, or charTo when the rest
        ''' fitted. Lines are broken here and each is drawn on its own, so what is drawn is exactly
        ''' the text up to the returned index.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer
            Dim testo As String = Me.Text
            ' The page is drawn in points: Mono's printer graphics takes a Display unit for a point,
            ' where Windows takes a hundredth of an inch. The margins come in hundredths of an inch.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
            Dim altezzaRiga As Single = Me.Font.GetHeight(e.Graphics)
            Dim y As Single = area.Top
            Dim pos As Integer = charFrom
            Using pennello As New SolidBrush(Me.ForeColor)
                ' The first line of a page is always drawn, so every page moves the text on.
                Do While pos < charTo AndAlso (y = area.Top OrElse y + altezzaRiga <= area.Bottom)
                    Dim fine As Integer = FineRiga(testo, pos, charTo, area.Width, e.Graphics)
                    e.Graphics.DrawString(testo.Substring(pos, fine - pos).TrimEnd(ControlChars.Cr), Me.Font, pennello, area.Left, y)
                    pos = fine
                    If pos < charTo AndAlso testo(pos) = ControlChars.Lf Then pos += 1
                    y += altezzaRiga
                Loop
            End Using
            Return pos
        End Function

        ' Returns where the line that starts at inizio ends: at the end of the paragraph, after the
        ' last whole word (with its trailing spaces) that fits the width, or inside a word that is
        ' wider than the whole line.
        Private Function FineRiga(ByVal testo As String, ByVal inizio As Integer, ByVal charTo As Integer, ByVal larghezza As Single, ByVal g As Graphics) As Integer
            Dim fineParagrafo As Integer = testo.IndexOf(ControlChars.Lf, inizio, charTo - inizio)
            If fineParagrafo < 0 Then fineParagrafo = charTo
            Dim fine As Integer = inizio
            Do While fine < fineParagrafo
                Dim j As Integer = fine
                Do While j < fineParagrafo AndAlso testo(j) <> " "c
                    j += 1
                Loop
                If g.MeasureString(testo.Substring(inizio, j - inizio), Me.Font).Width > larghezza Then Exit Do
                Do While j < fineParagrafo AndAlso testo(j) = " "c
                    j += 1
                Loop
                fine = j
            Loop
            If fine = inizio AndAlso fineParagrafo > inizio Then
                fine = inizio + 1
                Do While fine < fineParagrafo AndAlso g.MeasureString(testo.Substring(inizio, fine + 1 - inizio), Me.Font).Width <= larghezza
                    fine += 1
                Loop
            End If
            Return fine
        End Function
    End Class
End Namespace
