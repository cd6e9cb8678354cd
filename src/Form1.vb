''' <summary>
''' Computes eleven involute points of a gear tooth from the module, pressure angle and pitch
''' diameter, listing them as tab-separated X and Y in dati. The save handler writes the inputs as a
''' header, then dati's current text, so it saves the last calculation.
''' </summary>
Public Class Form1

    Private Sub calcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcola.Click
        'dichiarazione delle variabili
        Dim r, p, n, passo, x, y, px, py As Double
        Dim i As Integer
        Dim pi As Double = 3.1415926535897

        If Not (IsNumeric(modulo.Text) And IsNumeric(angolo.Text) And IsNumeric(Me.diametro.Text)) Then
            MsgBox("Modulo, angolo e diametro devono essere numeri", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        p = angolo.Text
        r = (CDbl(Me.diametro.Text) / 2.0 + CDbl(modulo.Text))
        n = CDbl(Me.diametro.Text) / 2.0
        ' Base circle radius; e.g. diameter 40, angle 20 gives 20·cos20° ≈ 18.79, with r = 22.
        x = n * Math.Cos(p * pi / 180)
        p = Math.Atan(Math.Sqrt(r * r - x * x) / x)
        y = Math.Tan(p) - p
        ' p ends equal to tan of the angle, √(r²−x²)/x, the parameter where the involute reaches
        ' radius r.
        p = p + y
        passo = 0


        dati.Text = ""

        For i = 0 To 10 Step 1


            ' y runs from 0 (point on base circle) to p (tip radius) in tenths.
            y = passo * p
            px = Math.Round(x * Math.Sin(y) - x * y * Math.Cos(y), 4)
            py = Math.Round(x * Math.Cos(y) + x * y * Math.Sin(y), 4)

            dati.Text = dati.Text & px & vbTab & py & vbCrLf
            passo = passo + 0.1

        Next 'fine ciclo di calcolo
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        Dim testo As String
        SaveFileDialog1.FileName = ""

        SaveFileDialog1.Filter = "documento di testo|*.txt"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then Exit Sub

        ' An existing file is overwritten.
        Dim wr As New System.IO.StreamWriter(SaveFileDialog1.FileName)

        testo = "Coordiante dei punti dell'evolvente" & vbCrLf & "Il punto iniziale è sul cercho base" & vbCrLf & vbCrLf
        wr.WriteLine(testo)
        testo = "Modulo (mm) = " & Me.modulo.Text & vbCrLf
        wr.WriteLine(testo)
        testo = "Angolo di pressione = " & Me.angolo.Text & vbCrLf
        wr.WriteLine(testo)
        testo = "Diametro primitivo (mm) = " & Me.diametro.Text & vbCrLf & vbCrLf
        wr.WriteLine(testo)
        testo = "Coordinate" & vbCrLf & " X                   Y" & vbCrLf
        wr.WriteLine(testo)
        wr.Write(dati.Text)

        wr.Close()
    End Sub
End Class
