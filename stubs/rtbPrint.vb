' Stand-in for the rtbPrint library: a RichTextBox that can print its text page by page.
' Text is laid out as plain text in the control's Font and ForeColor, wrapped at word ends.
Imports System.Drawing.Printing

Namespace rtbPrint.RichTextBoxPrintCtrl
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ' Draws the text from charFrom (up to charTo) inside e.MarginBounds and returns the index
        ' of the first character that did not fit, or charTo when all of it fit.
        Public Function Print(charFrom As Integer, charTo As Integer, e As PrintPageEventArgs) As Integer
            Dim t = Text
            charTo = Math.Min(charTo, t.Length)
            Dim pos = Math.Max(charFrom, 0)
            Dim g = e.Graphics, area = e.MarginBounds
            Dim fmt = StringFormat.GenericTypographic
            Dim lineH = Font.GetHeight(g), y As Single = area.Top
            Using brush As New SolidBrush(ForeColor)
                Do While pos < charTo
                    If y > area.Top AndAlso y + lineH > area.Bottom Then Return pos
                    Dim paraEnd = t.IndexOfAny({ControlChars.Cr, ControlChars.Lf}, pos, charTo - pos)
                    If paraEnd < 0 Then paraEnd = charTo
                    ' Take whole words while they fit; a word wider than the line is cut.
                    Dim i = pos
                    Do While i < paraEnd
                        Dim j = i
                        Do While j < paraEnd AndAlso t(j) = " "c : j += 1 : Loop
                        Do While j < paraEnd AndAlso t(j) <> " "c : j += 1 : Loop
                        If g.MeasureString(t.Substring(pos, j - pos).TrimEnd(), Font, PointF.Empty, fmt).Width > area.Width Then Exit Do
                        i = j
                    Loop
                    If i = pos AndAlso paraEnd > pos Then
                        i = pos + 1
                        Do While i < paraEnd AndAlso g.MeasureString(t.Substring(pos, i + 1 - pos), Font, PointF.Empty, fmt).Width <= area.Width
                            i += 1
                        Loop
                    End If
                    g.DrawString(t.Substring(pos, i - pos).TrimEnd(), Font, brush, area.Left, y, fmt)
                    y += lineH
                    pos = i
                    Do While pos < paraEnd AndAlso t(pos) = " "c : pos += 1 : Loop
                    If pos = paraEnd AndAlso pos < charTo Then
                        pos += If(t(pos) = ControlChars.Cr AndAlso pos + 1 < charTo AndAlso t(pos + 1) = ControlChars.Lf, 2, 1)
                    End If
                Loop
            End Using
            Return charTo
        End Function
    End Class
End Namespace
