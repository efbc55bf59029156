<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label_nb_fichiers = New System.Windows.Forms.Label()
        Me.CheckBox_dossiers = New System.Windows.Forms.CheckBox()
        Me.CheckBox_fichiers = New System.Windows.Forms.CheckBox()
        Me.CheckBox_taille = New System.Windows.Forms.CheckBox()
        Me.CheckBox_date = New System.Windows.Forms.CheckBox()
        Me.Label_nb_dossiers = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox_racine = New System.Windows.Forms.CheckBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.CheckBox_extension = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(373, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 77)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(415, 184)
        Me.TextBox1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(155, 76)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label_nb_fichiers
        '
        Me.Label_nb_fichiers.AutoSize = True
        Me.Label_nb_fichiers.Location = New System.Drawing.Point(378, 57)
        Me.Label_nb_fichiers.Name = "Label_nb_fichiers"
        Me.Label_nb_fichiers.Size = New System.Drawing.Size(19, 13)
        Me.Label_nb_fichiers.TabIndex = 3
        Me.Label_nb_fichiers.Text = "(0)"
        Me.Label_nb_fichiers.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox_dossiers
        '
        Me.CheckBox_dossiers.AutoSize = True
        Me.CheckBox_dossiers.Location = New System.Drawing.Point(319, 41)
        Me.CheckBox_dossiers.Name = "CheckBox_dossiers"
        Me.CheckBox_dossiers.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox_dossiers.TabIndex = 4
        Me.CheckBox_dossiers.Text = "Dossier"
        Me.CheckBox_dossiers.UseVisualStyleBackColor = True
        '
        'CheckBox_fichiers
        '
        Me.CheckBox_fichiers.AutoSize = True
        Me.CheckBox_fichiers.Checked = True
        Me.CheckBox_fichiers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_fichiers.Location = New System.Drawing.Point(319, 56)
        Me.CheckBox_fichiers.Name = "CheckBox_fichiers"
        Me.CheckBox_fichiers.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox_fichiers.TabIndex = 5
        Me.CheckBox_fichiers.Text = "Fichiers"
        Me.CheckBox_fichiers.UseVisualStyleBackColor = True
        '
        'CheckBox_taille
        '
        Me.CheckBox_taille.AutoSize = True
        Me.CheckBox_taille.Checked = True
        Me.CheckBox_taille.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_taille.Location = New System.Drawing.Point(165, 41)
        Me.CheckBox_taille.Name = "CheckBox_taille"
        Me.CheckBox_taille.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox_taille.TabIndex = 6
        Me.CheckBox_taille.Text = "Tailles"
        Me.CheckBox_taille.UseVisualStyleBackColor = True
        '
        'CheckBox_date
        '
        Me.CheckBox_date.AutoSize = True
        Me.CheckBox_date.Location = New System.Drawing.Point(165, 56)
        Me.CheckBox_date.Name = "CheckBox_date"
        Me.CheckBox_date.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox_date.TabIndex = 7
        Me.CheckBox_date.Text = "Dates"
        Me.CheckBox_date.UseVisualStyleBackColor = True
        '
        'Label_nb_dossiers
        '
        Me.Label_nb_dossiers.AutoSize = True
        Me.Label_nb_dossiers.Location = New System.Drawing.Point(378, 42)
        Me.Label_nb_dossiers.Name = "Label_nb_dossiers"
        Me.Label_nb_dossiers.Size = New System.Drawing.Size(19, 13)
        Me.Label_nb_dossiers.TabIndex = 8
        Me.Label_nb_dossiers.Text = "(0)"
        Me.Label_nb_dossiers.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'CheckBox_racine
        '
        Me.CheckBox_racine.AutoSize = True
        Me.CheckBox_racine.Location = New System.Drawing.Point(225, 41)
        Me.CheckBox_racine.Name = "CheckBox_racine"
        Me.CheckBox_racine.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox_racine.TabIndex = 9
        Me.CheckBox_racine.Text = "Chemins"
        Me.CheckBox_racine.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(0, 264)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(415, 23)
        Me.ProgressBar.TabIndex = 10
        '
        'CheckBox_extension
        '
        Me.CheckBox_extension.AutoSize = True
        Me.CheckBox_extension.Location = New System.Drawing.Point(225, 56)
        Me.CheckBox_extension.Name = "CheckBox_extension"
        Me.CheckBox_extension.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox_extension.TabIndex = 11
        Me.CheckBox_extension.Text = "Extentions"
        Me.CheckBox_extension.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(299, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 38)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Copier"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(160, 13)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(135, 13)
        Me.LinkLabel1.TabIndex = 13
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Motivez nous, faite un don!"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(-20, -22)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(24, 23)
        Me.WebBrowser1.TabIndex = 15
        Me.WebBrowser1.Url = New System.Uri("http://www.donation.example/listeur/index.php", System.UriKind.Absolute)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 287)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBox_extension)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.CheckBox_racine)
        Me.Controls.Add(Me.Label_nb_dossiers)
        Me.Controls.Add(Me.CheckBox_date)
        Me.Controls.Add(Me.CheckBox_taille)
        Me.Controls.Add(Me.CheckBox_fichiers)
        Me.Controls.Add(Me.CheckBox_dossiers)
        Me.Controls.Add(Me.Label_nb_fichiers)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Listeur de dossier V1.0"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_nb_fichiers As System.Windows.Forms.Label
    Friend WithEvents CheckBox_dossiers As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_fichiers As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_taille As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_date As System.Windows.Forms.CheckBox
    Friend WithEvents Label_nb_dossiers As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox_racine As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckBox_extension As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
