<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pipecalulator
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pipecalulator))
        Me.Außendurchmesser = New System.Windows.Forms.TextBox()
        Me.Wandstärke = New System.Windows.Forms.TextBox()
        Me.ErrorM = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Rohrlänge = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Stück = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Einzelgewicht = New System.Windows.Forms.TextBox()
        Me.Gesamtlänge = New System.Windows.Forms.TextBox()
        Me.Gesamtgewicht = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Außendurchmesser
        '
        Me.Außendurchmesser.AcceptsTab = True
        Me.Außendurchmesser.Location = New System.Drawing.Point(33, 183)
        Me.Außendurchmesser.Name = "Außendurchmesser"
        Me.Außendurchmesser.Size = New System.Drawing.Size(100, 20)
        Me.Außendurchmesser.TabIndex = 0
        Me.Außendurchmesser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wandstärke
        '
        Me.Wandstärke.Location = New System.Drawing.Point(33, 231)
        Me.Wandstärke.Name = "Wandstärke"
        Me.Wandstärke.Size = New System.Drawing.Size(100, 20)
        Me.Wandstärke.TabIndex = 1
        Me.Wandstärke.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErrorM
        '
        Me.ErrorM.AutoSize = True
        Me.ErrorM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorM.Location = New System.Drawing.Point(28, 261)
        Me.ErrorM.Name = "ErrorM"
        Me.ErrorM.Size = New System.Drawing.Size(0, 15)
        Me.ErrorM.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Aussendurchmesser in mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Wandstärke in mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 293)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Gewicht:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(392, 247)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 135)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(24, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(486, 149)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'Rohrlänge
        '
        Me.Rohrlänge.Location = New System.Drawing.Point(190, 183)
        Me.Rohrlänge.Name = "Rohrlänge"
        Me.Rohrlänge.Size = New System.Drawing.Size(100, 20)
        Me.Rohrlänge.TabIndex = 2
        Me.Rohrlänge.Text = "1,000"
        Me.Rohrlänge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(189, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Rohrlänge in m"
        '
        'Stück
        '
        Me.Stück.Location = New System.Drawing.Point(190, 231)
        Me.Stück.Name = "Stück"
        Me.Stück.Size = New System.Drawing.Size(100, 20)
        Me.Stück.TabIndex = 4
        Me.Stück.Text = "1"
        Me.Stück.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(187, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Stück"
        '
        'Einzelgewicht
        '
        Me.Einzelgewicht.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Einzelgewicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einzelgewicht.Location = New System.Drawing.Point(135, 287)
        Me.Einzelgewicht.Name = "Einzelgewicht"
        Me.Einzelgewicht.ReadOnly = True
        Me.Einzelgewicht.Size = New System.Drawing.Size(155, 21)
        Me.Einzelgewicht.TabIndex = 15
        Me.Einzelgewicht.TabStop = False
        Me.Einzelgewicht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Gesamtlänge
        '
        Me.Gesamtlänge.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gesamtlänge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gesamtlänge.Location = New System.Drawing.Point(135, 314)
        Me.Gesamtlänge.Name = "Gesamtlänge"
        Me.Gesamtlänge.ReadOnly = True
        Me.Gesamtlänge.Size = New System.Drawing.Size(155, 21)
        Me.Gesamtlänge.TabIndex = 16
        Me.Gesamtlänge.TabStop = False
        Me.Gesamtlänge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Gesamtgewicht
        '
        Me.Gesamtgewicht.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gesamtgewicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gesamtgewicht.Location = New System.Drawing.Point(135, 341)
        Me.Gesamtgewicht.Name = "Gesamtgewicht"
        Me.Gesamtgewicht.ReadOnly = True
        Me.Gesamtgewicht.Size = New System.Drawing.Size(155, 21)
        Me.Gesamtgewicht.TabIndex = 17
        Me.Gesamtgewicht.TabStop = False
        Me.Gesamtgewicht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Gesamtlänge:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 347)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Gesamtgewicht:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(296, 293)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 15)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "kg/m"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(296, 320)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 15)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(296, 347)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "mt"
        '
        'Pipecalulator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(531, 383)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Gesamtgewicht)
        Me.Controls.Add(Me.Gesamtlänge)
        Me.Controls.Add(Me.Einzelgewicht)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Stück)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Rohrlänge)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ErrorM)
        Me.Controls.Add(Me.Wandstärke)
        Me.Controls.Add(Me.Außendurchmesser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Pipecalulator"
        Me.ShowIcon = False
        Me.Text = "Pipecalculator"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Außendurchmesser As System.Windows.Forms.TextBox
    Friend WithEvents Wandstärke As System.Windows.Forms.TextBox
    Friend WithEvents ErrorM As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Rohrlänge As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Stück As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Einzelgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Gesamtlänge As System.Windows.Forms.TextBox
    Friend WithEvents Gesamtgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
