<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main))
        Me.ButtonGenerer = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PanelFeedBack = New System.Windows.Forms.Panel()
        Me.LabelReponseRestant = New System.Windows.Forms.Label()
        Me.TextBoxConsigne = New System.Windows.Forms.TextBox()
        Me.PanelBravo = New System.Windows.Forms.Panel()
        Me.LabelBravo = New System.Windows.Forms.Label()
        Me.LinkLabelStop = New System.Windows.Forms.LinkLabel()
        Me.PictureBoxWin = New System.Windows.Forms.PictureBox()
        Me.PanelCarre = New System.Windows.Forms.Panel()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.PanelHaut = New System.Windows.Forms.Panel()
        Me.LabelCible = New System.Windows.Forms.Label()
        Me.ExtendedTextboxMin = New CarreLive.ExtendedTextbox()
        Me.ExtendedTextboxMax = New CarreLive.ExtendedTextbox()
        Me.Box9 = New CarreLive.ExtendedTextbox()
        Me.Box8 = New CarreLive.ExtendedTextbox()
        Me.Box7 = New CarreLive.ExtendedTextbox()
        Me.Box6 = New CarreLive.ExtendedTextbox()
        Me.Box5 = New CarreLive.ExtendedTextbox()
        Me.Box4 = New CarreLive.ExtendedTextbox()
        Me.Box3 = New CarreLive.ExtendedTextbox()
        Me.Box2 = New CarreLive.ExtendedTextbox()
        Me.Box1 = New CarreLive.ExtendedTextbox()
        Me.PanelFeedBack.SuspendLayout()
        Me.PanelBravo.SuspendLayout()
        CType(Me.PictureBoxWin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCarre.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.PanelHaut.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonGenerer
        '
        Me.ButtonGenerer.Location = New System.Drawing.Point(132, 388)
        Me.ButtonGenerer.Name = "ButtonGenerer"
        Me.ButtonGenerer.Size = New System.Drawing.Size(108, 26)
        Me.ButtonGenerer.TabIndex = 19
        Me.ButtonGenerer.Text = "Créer une grille"
        Me.ButtonGenerer.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(10, 401)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(116, 13)
        Me.LinkLabel1.TabIndex = 22
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.garralio.info"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelFeedBack
        '
        Me.PanelFeedBack.Controls.Add(Me.LabelReponseRestant)
        Me.PanelFeedBack.Location = New System.Drawing.Point(46, 363)
        Me.PanelFeedBack.Name = "PanelFeedBack"
        Me.PanelFeedBack.Size = New System.Drawing.Size(280, 22)
        Me.PanelFeedBack.TabIndex = 26
        '
        'LabelReponseRestant
        '
        Me.LabelReponseRestant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelReponseRestant.Location = New System.Drawing.Point(0, 0)
        Me.LabelReponseRestant.Name = "LabelReponseRestant"
        Me.LabelReponseRestant.Size = New System.Drawing.Size(280, 22)
        Me.LabelReponseRestant.TabIndex = 26
        Me.LabelReponseRestant.Text = "réponse"
        Me.LabelReponseRestant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxConsigne
        '
        Me.TextBoxConsigne.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBoxConsigne.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxConsigne.Enabled = False
        Me.TextBoxConsigne.Location = New System.Drawing.Point(14, 423)
        Me.TextBoxConsigne.Multiline = True
        Me.TextBoxConsigne.Name = "TextBoxConsigne"
        Me.TextBoxConsigne.ReadOnly = True
        Me.TextBoxConsigne.Size = New System.Drawing.Size(345, 33)
        Me.TextBoxConsigne.TabIndex = 28
        Me.TextBoxConsigne.Text = "Choisis la taille des nombres. Puis clique sur le bouton ""Créer une grille""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utilise la" & _
            " touche tabulation du clavier pour naviguer entre les cases."
        Me.TextBoxConsigne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelBravo
        '
        Me.PanelBravo.Controls.Add(Me.LabelBravo)
        Me.PanelBravo.Location = New System.Drawing.Point(12, 422)
        Me.PanelBravo.Name = "PanelBravo"
        Me.PanelBravo.Size = New System.Drawing.Size(348, 42)
        Me.PanelBravo.TabIndex = 29
        Me.PanelBravo.Visible = False
        '
        'LabelBravo
        '
        Me.LabelBravo.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.LabelBravo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelBravo.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBravo.ForeColor = System.Drawing.Color.Chartreuse
        Me.LabelBravo.Location = New System.Drawing.Point(0, 0)
        Me.LabelBravo.Name = "LabelBravo"
        Me.LabelBravo.Size = New System.Drawing.Size(348, 42)
        Me.LabelBravo.TabIndex = 0
        Me.LabelBravo.Text = "BRAVO !"
        Me.LabelBravo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabelStop
        '
        Me.LinkLabelStop.AutoSize = True
        Me.LinkLabelStop.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabelStop.Location = New System.Drawing.Point(303, 401)
        Me.LinkLabelStop.Name = "LinkLabelStop"
        Me.LinkLabelStop.Size = New System.Drawing.Size(56, 13)
        Me.LinkLabelStop.TabIndex = 31
        Me.LinkLabelStop.TabStop = True
        Me.LinkLabelStop.Text = "Partie n° 1"
        Me.LinkLabelStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBoxWin
        '
        Me.PictureBoxWin.Image = CType(resources.GetObject("PictureBoxWin.Image"), System.Drawing.Image)
        Me.PictureBoxWin.Location = New System.Drawing.Point(143, 174)
        Me.PictureBoxWin.Name = "PictureBoxWin"
        Me.PictureBoxWin.Padding = New System.Windows.Forms.Padding(2)
        Me.PictureBoxWin.Size = New System.Drawing.Size(86, 86)
        Me.PictureBoxWin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxWin.TabIndex = 33
        Me.PictureBoxWin.TabStop = False
        Me.PictureBoxWin.Visible = False
        '
        'PanelCarre
        '
        Me.PanelCarre.BackgroundImage = CType(resources.GetObject("PanelCarre.BackgroundImage"), System.Drawing.Image)
        Me.PanelCarre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelCarre.Controls.Add(Me.Box9)
        Me.PanelCarre.Controls.Add(Me.Box8)
        Me.PanelCarre.Controls.Add(Me.Box7)
        Me.PanelCarre.Controls.Add(Me.Box6)
        Me.PanelCarre.Controls.Add(Me.Box5)
        Me.PanelCarre.Controls.Add(Me.Box4)
        Me.PanelCarre.Controls.Add(Me.Box3)
        Me.PanelCarre.Controls.Add(Me.Box2)
        Me.PanelCarre.Controls.Add(Me.Box1)
        Me.PanelCarre.Location = New System.Drawing.Point(46, 77)
        Me.PanelCarre.Name = "PanelCarre"
        Me.PanelCarre.Size = New System.Drawing.Size(280, 280)
        Me.PanelCarre.TabIndex = 18
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.Goldenrod
        Me.PanelTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTop.Controls.Add(Me.ExtendedTextboxMin)
        Me.PanelTop.Controls.Add(Me.label2)
        Me.PanelTop.Controls.Add(Me.PanelHaut)
        Me.PanelTop.Controls.Add(Me.ExtendedTextboxMax)
        Me.PanelTop.Controls.Add(Me.label4)
        Me.PanelTop.Location = New System.Drawing.Point(12, 14)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(348, 48)
        Me.PanelTop.TabIndex = 36
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(99, 8)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(30, 31)
        Me.label2.TabIndex = 39
        Me.label2.Text = "<"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(221, 8)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(30, 31)
        Me.label4.TabIndex = 36
        Me.label4.Text = "<"
        '
        'PanelHaut
        '
        Me.PanelHaut.Controls.Add(Me.LabelCible)
        Me.PanelHaut.Location = New System.Drawing.Point(135, 7)
        Me.PanelHaut.Name = "PanelHaut"
        Me.PanelHaut.Size = New System.Drawing.Size(80, 32)
        Me.PanelHaut.TabIndex = 38
        '
        'LabelCible
        '
        Me.LabelCible.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.LabelCible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCible.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCible.Location = New System.Drawing.Point(0, 0)
        Me.LabelCible.Name = "LabelCible"
        Me.LabelCible.Size = New System.Drawing.Size(80, 32)
        Me.LabelCible.TabIndex = 31
        Me.LabelCible.Text = "CIBLE"
        Me.LabelCible.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExtendedTextboxMin
        '
        Me.ExtendedTextboxMin.BackColor = System.Drawing.Color.LightGray
        Me.ExtendedTextboxMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExtendedTextboxMin.DecimalPoint = False
        Me.ExtendedTextboxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtendedTextboxMin.HighlightText = True
        Me.ExtendedTextboxMin.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.ExtendedTextboxMin.Location = New System.Drawing.Point(34, 8)
        Me.ExtendedTextboxMin.MaxLength = 3
        Me.ExtendedTextboxMin.MinusSign = False
        Me.ExtendedTextboxMin.Name = "ExtendedTextboxMin"
        Me.ExtendedTextboxMin.Size = New System.Drawing.Size(59, 31)
        Me.ExtendedTextboxMin.TabIndex = 40
        Me.ExtendedTextboxMin.TabStop = False
        Me.ExtendedTextboxMin.Text = "12"
        Me.ExtendedTextboxMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ExtendedTextboxMin.ThousandsSeparator = False
        Me.ExtendedTextboxMin.TrimSpaces = True
        '
        'ExtendedTextboxMax
        '
        Me.ExtendedTextboxMax.BackColor = System.Drawing.Color.LightGray
        Me.ExtendedTextboxMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ExtendedTextboxMax.DecimalPoint = False
        Me.ExtendedTextboxMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtendedTextboxMax.HighlightText = True
        Me.ExtendedTextboxMax.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.ExtendedTextboxMax.Location = New System.Drawing.Point(256, 8)
        Me.ExtendedTextboxMax.MaxLength = 3
        Me.ExtendedTextboxMax.MinusSign = False
        Me.ExtendedTextboxMax.Name = "ExtendedTextboxMax"
        Me.ExtendedTextboxMax.Size = New System.Drawing.Size(59, 31)
        Me.ExtendedTextboxMax.TabIndex = 37
        Me.ExtendedTextboxMax.TabStop = False
        Me.ExtendedTextboxMax.Text = "12"
        Me.ExtendedTextboxMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ExtendedTextboxMax.ThousandsSeparator = False
        Me.ExtendedTextboxMax.TrimSpaces = True
        '
        'Box9
        '
        Me.Box9.BackColor = System.Drawing.Color.Goldenrod
        Me.Box9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box9.DecimalPoint = False
        Me.Box9.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box9.ForeColor = System.Drawing.Color.Black
        Me.Box9.HighlightText = False
        Me.Box9.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box9.Location = New System.Drawing.Point(190, 209)
        Me.Box9.MaxLength = 3
        Me.Box9.MinusSign = False
        Me.Box9.Name = "Box9"
        Me.Box9.ReadOnly = True
        Me.Box9.Size = New System.Drawing.Size(80, 40)
        Me.Box9.TabIndex = 17
        Me.Box9.Tag = "9"
        Me.Box9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box9.ThousandsSeparator = False
        Me.Box9.TrimSpaces = True
        '
        'Box8
        '
        Me.Box8.BackColor = System.Drawing.Color.Goldenrod
        Me.Box8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box8.DecimalPoint = False
        Me.Box8.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box8.ForeColor = System.Drawing.Color.Black
        Me.Box8.HighlightText = False
        Me.Box8.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box8.Location = New System.Drawing.Point(100, 209)
        Me.Box8.MaxLength = 3
        Me.Box8.MinusSign = False
        Me.Box8.Name = "Box8"
        Me.Box8.ReadOnly = True
        Me.Box8.Size = New System.Drawing.Size(80, 40)
        Me.Box8.TabIndex = 16
        Me.Box8.Tag = "8"
        Me.Box8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box8.ThousandsSeparator = False
        Me.Box8.TrimSpaces = True
        '
        'Box7
        '
        Me.Box7.BackColor = System.Drawing.Color.Goldenrod
        Me.Box7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box7.DecimalPoint = False
        Me.Box7.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box7.ForeColor = System.Drawing.Color.Black
        Me.Box7.HighlightText = False
        Me.Box7.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box7.Location = New System.Drawing.Point(9, 209)
        Me.Box7.MaxLength = 3
        Me.Box7.MinusSign = False
        Me.Box7.Name = "Box7"
        Me.Box7.ReadOnly = True
        Me.Box7.Size = New System.Drawing.Size(80, 40)
        Me.Box7.TabIndex = 15
        Me.Box7.Tag = "7"
        Me.Box7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box7.ThousandsSeparator = False
        Me.Box7.TrimSpaces = True
        '
        'Box6
        '
        Me.Box6.BackColor = System.Drawing.Color.Goldenrod
        Me.Box6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box6.DecimalPoint = False
        Me.Box6.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box6.ForeColor = System.Drawing.Color.Black
        Me.Box6.HighlightText = False
        Me.Box6.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box6.Location = New System.Drawing.Point(190, 120)
        Me.Box6.MaxLength = 3
        Me.Box6.MinusSign = False
        Me.Box6.Name = "Box6"
        Me.Box6.ReadOnly = True
        Me.Box6.Size = New System.Drawing.Size(80, 40)
        Me.Box6.TabIndex = 14
        Me.Box6.Tag = "6"
        Me.Box6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box6.ThousandsSeparator = False
        Me.Box6.TrimSpaces = True
        '
        'Box5
        '
        Me.Box5.BackColor = System.Drawing.Color.Goldenrod
        Me.Box5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box5.DecimalPoint = False
        Me.Box5.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box5.ForeColor = System.Drawing.Color.Black
        Me.Box5.HighlightText = False
        Me.Box5.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box5.Location = New System.Drawing.Point(100, 120)
        Me.Box5.MaxLength = 3
        Me.Box5.MinusSign = False
        Me.Box5.Name = "Box5"
        Me.Box5.ReadOnly = True
        Me.Box5.Size = New System.Drawing.Size(80, 40)
        Me.Box5.TabIndex = 13
        Me.Box5.Tag = "5"
        Me.Box5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box5.ThousandsSeparator = False
        Me.Box5.TrimSpaces = True
        '
        'Box4
        '
        Me.Box4.BackColor = System.Drawing.Color.Goldenrod
        Me.Box4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box4.DecimalPoint = False
        Me.Box4.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box4.ForeColor = System.Drawing.Color.Black
        Me.Box4.HighlightText = False
        Me.Box4.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box4.Location = New System.Drawing.Point(9, 120)
        Me.Box4.MaxLength = 3
        Me.Box4.MinusSign = False
        Me.Box4.Name = "Box4"
        Me.Box4.ReadOnly = True
        Me.Box4.Size = New System.Drawing.Size(80, 40)
        Me.Box4.TabIndex = 12
        Me.Box4.Tag = "4"
        Me.Box4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box4.ThousandsSeparator = False
        Me.Box4.TrimSpaces = True
        '
        'Box3
        '
        Me.Box3.BackColor = System.Drawing.Color.Goldenrod
        Me.Box3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box3.DecimalPoint = False
        Me.Box3.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box3.ForeColor = System.Drawing.Color.Black
        Me.Box3.HighlightText = False
        Me.Box3.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box3.Location = New System.Drawing.Point(190, 32)
        Me.Box3.MaxLength = 3
        Me.Box3.MinusSign = False
        Me.Box3.Name = "Box3"
        Me.Box3.ReadOnly = True
        Me.Box3.Size = New System.Drawing.Size(80, 40)
        Me.Box3.TabIndex = 11
        Me.Box3.Tag = "3"
        Me.Box3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box3.ThousandsSeparator = False
        Me.Box3.TrimSpaces = True
        '
        'Box2
        '
        Me.Box2.BackColor = System.Drawing.Color.Goldenrod
        Me.Box2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box2.DecimalPoint = False
        Me.Box2.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box2.ForeColor = System.Drawing.Color.Black
        Me.Box2.HighlightText = False
        Me.Box2.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box2.Location = New System.Drawing.Point(100, 32)
        Me.Box2.MaxLength = 3
        Me.Box2.MinusSign = False
        Me.Box2.Name = "Box2"
        Me.Box2.ReadOnly = True
        Me.Box2.Size = New System.Drawing.Size(80, 40)
        Me.Box2.TabIndex = 10
        Me.Box2.Tag = "2"
        Me.Box2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box2.ThousandsSeparator = False
        Me.Box2.TrimSpaces = True
        '
        'Box1
        '
        Me.Box1.BackColor = System.Drawing.Color.Goldenrod
        Me.Box1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Box1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Box1.DecimalPoint = False
        Me.Box1.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box1.ForeColor = System.Drawing.Color.Black
        Me.Box1.HighlightText = False
        Me.Box1.KeyStrokes = CarreLive.ExtendedTextbox.KeystrokeOption.NumbersOnly
        Me.Box1.Location = New System.Drawing.Point(9, 31)
        Me.Box1.MaxLength = 3
        Me.Box1.MinusSign = False
        Me.Box1.Name = "Box1"
        Me.Box1.ReadOnly = True
        Me.Box1.Size = New System.Drawing.Size(80, 40)
        Me.Box1.TabIndex = 9
        Me.Box1.Tag = "1"
        Me.Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Box1.ThousandsSeparator = False
        Me.Box1.TrimSpaces = True
        '
        'Frm_Main
        '
        Me.AcceptButton = Me.ButtonGenerer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Goldenrod
        Me.ClientSize = New System.Drawing.Size(372, 468)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PictureBoxWin)
        Me.Controls.Add(Me.LinkLabelStop)
        Me.Controls.Add(Me.PanelBravo)
        Me.Controls.Add(Me.TextBoxConsigne)
        Me.Controls.Add(Me.PanelFeedBack)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ButtonGenerer)
        Me.Controls.Add(Me.PanelCarre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carré magique Live !"
        Me.PanelFeedBack.ResumeLayout(False)
        Me.PanelBravo.ResumeLayout(False)
        CType(Me.PictureBoxWin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCarre.ResumeLayout(False)
        Me.PanelCarre.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelHaut.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelCarre As System.Windows.Forms.Panel
    Friend WithEvents ButtonGenerer As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelFeedBack As System.Windows.Forms.Panel
    Friend WithEvents LabelReponseRestant As System.Windows.Forms.Label
    Friend WithEvents Box1 As CarreLive.ExtendedTextbox
    Friend WithEvents Box4 As CarreLive.ExtendedTextbox
    Friend WithEvents Box3 As CarreLive.ExtendedTextbox
    Friend WithEvents Box2 As CarreLive.ExtendedTextbox
    Friend WithEvents Box9 As CarreLive.ExtendedTextbox
    Friend WithEvents Box8 As CarreLive.ExtendedTextbox
    Friend WithEvents Box7 As CarreLive.ExtendedTextbox
    Friend WithEvents Box6 As CarreLive.ExtendedTextbox
    Friend WithEvents Box5 As CarreLive.ExtendedTextbox
    Friend WithEvents TextBoxConsigne As System.Windows.Forms.TextBox
    Friend WithEvents PanelBravo As System.Windows.Forms.Panel
    Friend WithEvents LabelBravo As System.Windows.Forms.Label
    Friend WithEvents LinkLabelStop As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxWin As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents ExtendedTextboxMin As ExtendedTextbox
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents PanelHaut As System.Windows.Forms.Panel
    Friend WithEvents LabelCible As System.Windows.Forms.Label
    Friend WithEvents ExtendedTextboxMax As ExtendedTextbox
    Private WithEvents label4 As System.Windows.Forms.Label

End Class
