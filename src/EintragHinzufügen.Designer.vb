<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EintragHinzufügen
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Überpunkt = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Titel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Desc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Pfad = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Minimizefile = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Autostart = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Privateinsert = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.StartProgramm = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Nova Round", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.IndianRed
        Me.Label1.Location = New System.Drawing.Point(53, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Eintrag Hinzufügen"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(13, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 19)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Thema/Überpunkt:"
        '
        'Überpunkt
        '
        Me.Überpunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Überpunkt.FormattingEnabled = True
        Me.Überpunkt.Location = New System.Drawing.Point(159, 82)
        Me.Überpunkt.Name = "Überpunkt"
        Me.Überpunkt.Size = New System.Drawing.Size(221, 24)
        Me.Überpunkt.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(112, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 19)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Titel:"
        '
        'Titel
        '
        Me.Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titel.Location = New System.Drawing.Point(159, 113)
        Me.Titel.Name = "Titel"
        Me.Titel.Size = New System.Drawing.Size(221, 22)
        Me.Titel.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(42, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 19)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Beschreibung:"
        '
        'Desc
        '
        Me.Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Desc.Location = New System.Drawing.Point(159, 143)
        Me.Desc.Name = "Desc"
        Me.Desc.Size = New System.Drawing.Size(221, 22)
        Me.Desc.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(2, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 24)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(100, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 24)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(30, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(337, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "_______________________________________________________"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(30, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(337, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "_______________________________________________________"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 19)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Pfad/Link:"
        '
        'Pfad
        '
        Me.Pfad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pfad.Location = New System.Drawing.Point(12, 219)
        Me.Pfad.Name = "Pfad"
        Me.Pfad.Size = New System.Drawing.Size(339, 22)
        Me.Pfad.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 19)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Art:"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.DarkCyan
        Me.RadioButton1.Location = New System.Drawing.Point(55, 248)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 23)
        Me.RadioButton1.TabIndex = 22
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Weblink"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.DarkCyan
        Me.RadioButton2.Location = New System.Drawing.Point(144, 248)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(111, 23)
        Me.RadioButton2.TabIndex = 23
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Ordner/file"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.DarkCyan
        Me.RadioButton3.Location = New System.Drawing.Point(263, 249)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(103, 23)
        Me.RadioButton3.TabIndex = 24
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Programm"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(30, 280)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(337, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "_______________________________________________________"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(29, 413)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(337, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "_______________________________________________________"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(13, 307)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 19)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Startoptionen:"
        '
        'Minimizefile
        '
        Me.Minimizefile.AutoSize = True
        Me.Minimizefile.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.Minimizefile.ForeColor = System.Drawing.Color.DarkCyan
        Me.Minimizefile.Location = New System.Drawing.Point(55, 331)
        Me.Minimizefile.Name = "Minimizefile"
        Me.Minimizefile.Size = New System.Drawing.Size(196, 23)
        Me.Minimizefile.TabIndex = 28
        Me.Minimizefile.Text = "File Minimiert starten"
        Me.Minimizefile.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(17, 437)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 19)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Autostart:"
        '
        'Autostart
        '
        Me.Autostart.AutoSize = True
        Me.Autostart.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.Autostart.ForeColor = System.Drawing.Color.DarkCyan
        Me.Autostart.Location = New System.Drawing.Point(104, 436)
        Me.Autostart.Name = "Autostart"
        Me.Autostart.Size = New System.Drawing.Size(236, 23)
        Me.Autostart.TabIndex = 30
        Me.Autostart.Text = "Beim Computerstart öffnen"
        Me.Autostart.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Turquoise
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(104, 532)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 36)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Speichern"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Privateinsert
        '
        Me.Privateinsert.AutoSize = True
        Me.Privateinsert.Font = New System.Drawing.Font("Nova Flat", 12.0!)
        Me.Privateinsert.ForeColor = System.Drawing.Color.DarkCyan
        Me.Privateinsert.Location = New System.Drawing.Point(104, 483)
        Me.Privateinsert.Name = "Privateinsert"
        Me.Privateinsert.Size = New System.Drawing.Size(144, 23)
        Me.Privateinsert.TabIndex = 34
        Me.Privateinsert.Text = "Privater Eintrag"
        Me.Privateinsert.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(17, 484)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 19)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Nutzung:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(29, 460)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(337, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "_______________________________________________________"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Turquoise
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Nova Flat", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(355, 220)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 20)
        Me.Button2.TabIndex = 35
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'StartProgramm
        '
        Me.StartProgramm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartProgramm.FormattingEnabled = True
        Me.StartProgramm.Location = New System.Drawing.Point(55, 391)
        Me.StartProgramm.Name = "StartProgramm"
        Me.StartProgramm.Size = New System.Drawing.Size(283, 24)
        Me.StartProgramm.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Nova Flat", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(17, 362)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(181, 19)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Starten mit Programm:"
        '
        'EintragHinzufügen
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(393, 576)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.StartProgramm)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Privateinsert)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Autostart)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Minimizefile)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Pfad)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Desc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Titel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Überpunkt)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EintragHinzufügen"
        Me.Text = "Beim Computerstart öffnen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Überpunkt As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Titel As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Desc As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Pfad As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Minimizefile As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Autostart As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Privateinsert As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents StartProgramm As ComboBox
    Friend WithEvents Label16 As Label
End Class
