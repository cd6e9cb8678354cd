<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.modulo = New System.Windows.Forms.TextBox()
        Me.angolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.diametro = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.calcola = New System.Windows.Forms.Button()
        Me.dati = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.salva = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "modulo (mm)"
        '
        'modulo
        '
        Me.modulo.Location = New System.Drawing.Point(188, 13)
        Me.modulo.Name = "modulo"
        Me.modulo.Size = New System.Drawing.Size(100, 22)
        Me.modulo.TabIndex = 1
        Me.modulo.Text = "2"
        '
        'angolo
        '
        Me.angolo.Location = New System.Drawing.Point(188, 51)
        Me.angolo.Name = "angolo"
        Me.angolo.Size = New System.Drawing.Size(100, 22)
        Me.angolo.TabIndex = 3
        Me.angolo.Text = "20"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Angolo di presisone (°)"
        '
        'diametro
        '
        Me.diametro.Location = New System.Drawing.Point(188, 93)
        Me.diametro.Name = "diametro"
        Me.diametro.Size = New System.Drawing.Size(100, 22)
        Me.diametro.TabIndex = 5
        Me.diametro.Text = "48"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Diametro primitivo (mm)"
        '
        'calcola
        '
        Me.calcola.BackColor = System.Drawing.Color.Lime
        Me.calcola.Location = New System.Drawing.Point(16, 413)
        Me.calcola.Name = "calcola"
        Me.calcola.Size = New System.Drawing.Size(110, 31)
        Me.calcola.TabIndex = 6
        Me.calcola.Text = "Calcola dati"
        Me.calcola.UseVisualStyleBackColor = False
        '
        'dati
        '
        Me.dati.Location = New System.Drawing.Point(16, 174)
        Me.dati.Multiline = True
        Me.dati.Name = "dati"
        Me.dati.Size = New System.Drawing.Size(272, 214)
        Me.dati.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Coordiante dei punti X, Y"
        '
        'salva
        '
        Me.salva.BackColor = System.Drawing.Color.Red
        Me.salva.Location = New System.Drawing.Point(188, 413)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(100, 30)
        Me.salva.TabIndex = 9
        Me.salva.Text = "Salva su disco"
        Me.salva.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 473)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dati)
        Me.Controls.Add(Me.calcola)
        Me.Controls.Add(Me.diametro)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.angolo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.modulo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Calcola i punti dell'evolvente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents modulo As System.Windows.Forms.TextBox
    Friend WithEvents angolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents diametro As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents calcola As System.Windows.Forms.Button
    Friend WithEvents dati As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents salva As System.Windows.Forms.Button

End Class
