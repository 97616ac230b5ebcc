Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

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
