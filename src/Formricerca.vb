Public Class Formricerca
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty field finds nothing.
        If TextBox1.Text = "" Then Exit Sub
        Dim editor As ClassLibrary1.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl = Form1.RichTextBoxPrintCtrl1
        ' The search starts after the current selection, so each click finds the next occurrence.
        Dim inizio As Integer = editor.SelectionStart + editor.SelectionLength
        Dim trovato As Integer = -1
        If inizio < editor.TextLength Then
            trovato = editor.Find(TextBox1.Text, inizio, RichTextBoxFinds.None)
        End If
        If trovato >= 0 Then
            ' Find returns the index without selecting, and the editor shows its selection only
            ' while it has the focus.
            editor.Select(trovato, TextBox1.Text.Length)
            editor.ScrollToCaret()
            editor.Focus()
        Else
            MessageBox.Show("Nessun'altra occorrenza di """ & TextBox1.Text & """ trovata.", "Trova", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
