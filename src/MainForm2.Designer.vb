Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._radioVies = New System.Windows.Forms.RadioButton()
        Me._radioTaxis = New System.Windows.Forms.RadioButton()
        Me._countryLabel = New System.Windows.Forms.Label()
        Me._comboCountry = New System.Windows.Forms.ComboBox()
        Me._countryPicture = New System.Windows.Forms.PictureBox()
        Me._countryDescBox = New System.Windows.Forms.TextBox()
        Me._afmSearchLabel = New System.Windows.Forms.Label()
        Me._afmSearchBox = New System.Windows.Forms.TextBox()
        Me._labelOne = New System.Windows.Forms.Label()
        Me._textUserName = New System.Windows.Forms.TextBox()
        Me._afmUserBox = New System.Windows.Forms.TextBox()
        Me._labelTwo = New System.Windows.Forms.Label()
        Me._passwordBox = New System.Windows.Forms.TextBox()
        Me._checkKeep = New System.Windows.Forms.CheckBox()
        Me._buttonSearch = New System.Windows.Forms.Button()
        Me._linkLabelMain = New System.Windows.Forms.LinkLabel()
        Me._infoLabel = New System.Windows.Forms.Label()
        Me._resultBox = New System.Windows.Forms.TextBox()
        Me._diplomaPicture = New System.Windows.Forms.PictureBox()
        Me._approvalPicture = New System.Windows.Forms.PictureBox()
        Me._forYouPicture = New System.Windows.Forms.PictureBox()
        Me._pictureVideo = New System.Windows.Forms.PictureBox()
        Me._newsLetterPicture = New System.Windows.Forms.PictureBox()
        Me._arbiPicture = New System.Windows.Forms.PictureBox()
        Me._flagImages = New System.Windows.Forms.ImageList(Me._components)
        Me._statusBar = New System.Windows.Forms.StatusStrip()
        Me._statusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me._labelVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._labelTerms = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        '_radioVies
        '
        Me._radioVies.Checked = True
        Me._radioVies.Location = New System.Drawing.Point(12, 12)
        Me._radioVies.Name = "_radioVies"
        Me._radioVies.Size = New System.Drawing.Size(80, 24)
        Me._radioVies.TabIndex = 0
        Me._radioVies.Text = "VIES"
        '
        '_radioTaxis
        '
        Me._radioTaxis.Location = New System.Drawing.Point(100, 12)
        Me._radioTaxis.Name = "_radioTaxis"
        Me._radioTaxis.Size = New System.Drawing.Size(80, 24)
        Me._radioTaxis.TabIndex = 1
        Me._radioTaxis.Text = "Taxis"
        '
        '_countryLabel
        '
        Me._countryLabel.Location = New System.Drawing.Point(12, 44)
        Me._countryLabel.Name = "_countryLabel"
        Me._countryLabel.Size = New System.Drawing.Size(90, 20)
        Me._countryLabel.TabIndex = 2
        Me._countryLabel.Text = "Country"
        '
        '_comboCountry
        '
        Me._comboCountry.Location = New System.Drawing.Point(110, 40)
        Me._comboCountry.Name = "_comboCountry"
        Me._comboCountry.Size = New System.Drawing.Size(120, 24)
        Me._comboCountry.TabIndex = 3
        '
        '_countryPicture
        '
        Me._countryPicture.Location = New System.Drawing.Point(240, 40)
        Me._countryPicture.Name = "_countryPicture"
        Me._countryPicture.Size = New System.Drawing.Size(48, 32)
        Me._countryPicture.TabIndex = 4
        '
        '_countryDescBox
        '
        Me._countryDescBox.Multiline = True
        Me._countryDescBox.ReadOnly = True
        Me._countryDescBox.Location = New System.Drawing.Point(300, 40)
        Me._countryDescBox.Name = "_countryDescBox"
        Me._countryDescBox.Size = New System.Drawing.Size(320, 60)
        Me._countryDescBox.TabIndex = 5
        '
        '_afmSearchLabel
        '
        Me._afmSearchLabel.Location = New System.Drawing.Point(12, 110)
        Me._afmSearchLabel.Name = "_afmSearchLabel"
        Me._afmSearchLabel.Size = New System.Drawing.Size(90, 20)
        Me._afmSearchLabel.TabIndex = 6
        Me._afmSearchLabel.Text = "AFM"
        '
        '_afmSearchBox
        '
        Me._afmSearchBox.Location = New System.Drawing.Point(110, 106)
        Me._afmSearchBox.Name = "_afmSearchBox"
        Me._afmSearchBox.Size = New System.Drawing.Size(180, 24)
        Me._afmSearchBox.TabIndex = 7
        '
        '_labelOne
        '
        Me._labelOne.Location = New System.Drawing.Point(12, 140)
        Me._labelOne.Name = "_labelOne"
        Me._labelOne.Size = New System.Drawing.Size(90, 20)
        Me._labelOne.TabIndex = 8
        Me._labelOne.Text = "User"
        '
        '_textUserName
        '
        Me._textUserName.Location = New System.Drawing.Point(110, 136)
        Me._textUserName.Name = "_textUserName"
        Me._textUserName.Size = New System.Drawing.Size(180, 24)
        Me._textUserName.TabIndex = 9
        '
        '_afmUserBox
        '
        Me._afmUserBox.Location = New System.Drawing.Point(300, 136)
        Me._afmUserBox.Name = "_afmUserBox"
        Me._afmUserBox.Size = New System.Drawing.Size(180, 24)
        Me._afmUserBox.TabIndex = 10
        '
        '_labelTwo
        '
        Me._labelTwo.Location = New System.Drawing.Point(12, 170)
        Me._labelTwo.Name = "_labelTwo"
        Me._labelTwo.Size = New System.Drawing.Size(90, 20)
        Me._labelTwo.TabIndex = 11
        Me._labelTwo.Text = "Password"
        '
        '_passwordBox
        '
        Me._passwordBox.UseSystemPasswordChar = True
        Me._passwordBox.Location = New System.Drawing.Point(110, 166)
        Me._passwordBox.Name = "_passwordBox"
        Me._passwordBox.Size = New System.Drawing.Size(180, 24)
        Me._passwordBox.TabIndex = 12
        '
        '_checkKeep
        '
        Me._checkKeep.Location = New System.Drawing.Point(300, 166)
        Me._checkKeep.Name = "_checkKeep"
        Me._checkKeep.Size = New System.Drawing.Size(120, 24)
        Me._checkKeep.TabIndex = 13
        Me._checkKeep.Text = "Keep"
        '
        '_buttonSearch
        '
        Me._buttonSearch.Location = New System.Drawing.Point(12, 200)
        Me._buttonSearch.Name = "_buttonSearch"
        Me._buttonSearch.Size = New System.Drawing.Size(100, 28)
        Me._buttonSearch.TabIndex = 14
        Me._buttonSearch.Text = "Search"
        '
        '_linkLabelMain
        '
        Me._linkLabelMain.Location = New System.Drawing.Point(130, 206)
        Me._linkLabelMain.Name = "_linkLabelMain"
        Me._linkLabelMain.Size = New System.Drawing.Size(100, 20)
        Me._linkLabelMain.TabIndex = 15
        Me._linkLabelMain.Text = "Main"
        '
        '_infoLabel
        '
        Me._infoLabel.Location = New System.Drawing.Point(250, 206)
        Me._infoLabel.Name = "_infoLabel"
        Me._infoLabel.Size = New System.Drawing.Size(370, 20)
        Me._infoLabel.TabIndex = 16
        Me._infoLabel.Text = "Info"
        '
        '_resultBox
        '
        Me._resultBox.Multiline = True
        Me._resultBox.ReadOnly = True
        Me._resultBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._resultBox.Location = New System.Drawing.Point(12, 240)
        Me._resultBox.Name = "_resultBox"
        Me._resultBox.Size = New System.Drawing.Size(608, 150)
        Me._resultBox.TabIndex = 17
        '
        '_diplomaPicture
        '
        Me._diplomaPicture.Location = New System.Drawing.Point(12, 400)
        Me._diplomaPicture.Name = "_diplomaPicture"
        Me._diplomaPicture.Size = New System.Drawing.Size(96, 60)
        Me._diplomaPicture.TabIndex = 18
        '
        '_approvalPicture
        '
        Me._approvalPicture.Location = New System.Drawing.Point(114, 400)
        Me._approvalPicture.Name = "_approvalPicture"
        Me._approvalPicture.Size = New System.Drawing.Size(96, 60)
        Me._approvalPicture.TabIndex = 19
        '
        '_forYouPicture
        '
        Me._forYouPicture.Location = New System.Drawing.Point(216, 400)
        Me._forYouPicture.Name = "_forYouPicture"
        Me._forYouPicture.Size = New System.Drawing.Size(96, 60)
        Me._forYouPicture.TabIndex = 20
        '
        '_pictureVideo
        '
        Me._pictureVideo.Location = New System.Drawing.Point(318, 400)
        Me._pictureVideo.Name = "_pictureVideo"
        Me._pictureVideo.Size = New System.Drawing.Size(96, 60)
        Me._pictureVideo.TabIndex = 21
        '
        '_newsLetterPicture
        '
        Me._newsLetterPicture.Location = New System.Drawing.Point(420, 400)
        Me._newsLetterPicture.Name = "_newsLetterPicture"
        Me._newsLetterPicture.Size = New System.Drawing.Size(96, 60)
        Me._newsLetterPicture.TabIndex = 22
        '
        '_arbiPicture
        '
        Me._arbiPicture.Location = New System.Drawing.Point(522, 400)
        Me._arbiPicture.Name = "_arbiPicture"
        Me._arbiPicture.Size = New System.Drawing.Size(96, 60)
        Me._arbiPicture.TabIndex = 23
        '
        '_flagImages
        '
        Me._flagImages.ImageSize = New System.Drawing.Size(48, 32)
        '
        '_statusBar
        '
        Me._statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._statusLabel, Me._labelVersion, Me._statusLabel2, Me._statusLabel3, Me._labelTerms, Me._statusLabel4, Me._statusLabel5, Me._statusLabel6})
        Me._statusBar.Location = New System.Drawing.Point(0, 478)
        Me._statusBar.Name = "_statusBar"
        Me._statusBar.Size = New System.Drawing.Size(632, 22)
        Me._statusBar.TabIndex = 24
        '
        '_statusLabel
        '
        Me._statusLabel.Name = "_statusLabel"
        Me._statusLabel.Text = "Status"
        '
        '_labelVersion
        '
        Me._labelVersion.Name = "_labelVersion"
        Me._labelVersion.Text = "Version"
        '
        '_statusLabel2
        '
        Me._statusLabel2.Name = "_statusLabel2"
        Me._statusLabel2.Text = "Status"
        '
        '_statusLabel3
        '
        Me._statusLabel3.Name = "_statusLabel3"
        Me._statusLabel3.Text = "Status"
        '
        '_labelTerms
        '
        Me._labelTerms.Name = "_labelTerms"
        Me._labelTerms.Text = "Terms"
        '
        '_statusLabel4
        '
        Me._statusLabel4.Name = "_statusLabel4"
        Me._statusLabel4.Text = "Status"
        '
        '_statusLabel5
        '
        Me._statusLabel5.Name = "_statusLabel5"
        Me._statusLabel5.Text = "Status"
        '
        '_statusLabel6
        '
        Me._statusLabel6.Name = "_statusLabel6"
        Me._statusLabel6.Text = "Status"
        '
        'MainForm2
        '
        Me.ClientSize = New System.Drawing.Size(632, 500)
        Me.Controls.Add(Me._statusBar)
        Me.Controls.Add(Me._radioVies)
        Me.Controls.Add(Me._radioTaxis)
        Me.Controls.Add(Me._countryLabel)
        Me.Controls.Add(Me._comboCountry)
        Me.Controls.Add(Me._countryPicture)
        Me.Controls.Add(Me._countryDescBox)
        Me.Controls.Add(Me._afmSearchLabel)
        Me.Controls.Add(Me._afmSearchBox)
        Me.Controls.Add(Me._labelOne)
        Me.Controls.Add(Me._textUserName)
        Me.Controls.Add(Me._afmUserBox)
        Me.Controls.Add(Me._labelTwo)
        Me.Controls.Add(Me._passwordBox)
        Me.Controls.Add(Me._checkKeep)
        Me.Controls.Add(Me._buttonSearch)
        Me.Controls.Add(Me._linkLabelMain)
        Me.Controls.Add(Me._infoLabel)
        Me.Controls.Add(Me._resultBox)
        Me.Controls.Add(Me._diplomaPicture)
        Me.Controls.Add(Me._approvalPicture)
        Me.Controls.Add(Me._forYouPicture)
        Me.Controls.Add(Me._pictureVideo)
        Me.Controls.Add(Me._newsLetterPicture)
        Me.Controls.Add(Me._arbiPicture)
        Me.Name = "MainForm2"
        Me.Text = "VIES"
        Me._statusBar.ResumeLayout(False)
        Me._statusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents _radioVies As System.Windows.Forms.RadioButton
    Friend WithEvents _radioTaxis As System.Windows.Forms.RadioButton
    Friend WithEvents _countryPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _comboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents _countryLabel As System.Windows.Forms.Label
    Friend WithEvents _afmSearchBox As System.Windows.Forms.TextBox
    Friend WithEvents _afmSearchLabel As System.Windows.Forms.Label
    Friend WithEvents _afmUserBox As System.Windows.Forms.TextBox
    Friend WithEvents _labelOne As System.Windows.Forms.Label
    Friend WithEvents _textUserName As System.Windows.Forms.TextBox
    Friend WithEvents _labelTwo As System.Windows.Forms.Label
    Friend WithEvents _passwordBox As System.Windows.Forms.TextBox
    Friend WithEvents _infoLabel As System.Windows.Forms.Label
    Friend WithEvents _flagImages As System.Windows.Forms.ImageList
    Friend WithEvents _countryDescBox As System.Windows.Forms.TextBox
    Friend WithEvents _buttonSearch As System.Windows.Forms.Button
    Friend WithEvents _linkLabelMain As System.Windows.Forms.LinkLabel
    Friend WithEvents _resultBox As System.Windows.Forms.TextBox
    Friend WithEvents _checkKeep As System.Windows.Forms.CheckBox
    Friend WithEvents _statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents _statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _diplomaPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _approvalPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _forYouPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _pictureVideo As System.Windows.Forms.PictureBox
    Friend WithEvents _newsLetterPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _labelVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _statusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _arbiPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _statusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _labelTerms As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _statusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _statusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _statusLabel6 As System.Windows.Forms.ToolStripStatusLabel

End Class
