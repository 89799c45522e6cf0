Partial Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents _modulBackground As InterfacesAndClasses.ModulBackground
    Friend WithEvents _dbAttributesLabel As System.Windows.Forms.Label
    Friend WithEvents _dbPathLabel As System.Windows.Forms.Label
    Friend WithEvents _dbNameLabel As System.Windows.Forms.Label
    Friend WithEvents _errorLed As InterfacesAndClasses.LED
    Friend WithEvents _previewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _ads1Label As System.Windows.Forms.Label
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _previewButton2 As System.Windows.Forms.Button
    Friend WithEvents _previewButton7 As System.Windows.Forms.Button
    Friend WithEvents _previewButton12 As System.Windows.Forms.Button
    Friend WithEvents _previewButton3 As System.Windows.Forms.Button
    Friend WithEvents _previewButton8 As System.Windows.Forms.Button
    Friend WithEvents _previewButton13 As System.Windows.Forms.Button
    Friend WithEvents _previewButton4 As System.Windows.Forms.Button
    Friend WithEvents _previewButton9 As System.Windows.Forms.Button
    Friend WithEvents _previewButton14 As System.Windows.Forms.Button
    Friend WithEvents _previewTextButton14 As System.Windows.Forms.Button
    Friend WithEvents _previewTextButton13 As System.Windows.Forms.Button
    Friend WithEvents _previewTextButton12 As System.Windows.Forms.Button
    Friend WithEvents _textHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents _indicator6 As System.Windows.Forms.PictureBox
    Friend WithEvents _indicator5 As System.Windows.Forms.PictureBox
    Friend WithEvents _indicator4 As System.Windows.Forms.PictureBox
    Friend WithEvents _busOutLed As InterfacesAndClasses.LED
    Friend WithEvents _busInLed As InterfacesAndClasses.LED
    Friend WithEvents _okLed As InterfacesAndClasses.LED
    Friend WithEvents _in4Led As InterfacesAndClasses.LED
    Friend WithEvents _in3Led As InterfacesAndClasses.LED
    Friend WithEvents _in2Led As InterfacesAndClasses.LED
    Friend WithEvents _in1Led As InterfacesAndClasses.LED
    Friend WithEvents _in4ProgramLed As InterfacesAndClasses.LED
    Friend WithEvents _in3ProgramLed As InterfacesAndClasses.LED
    Friend WithEvents _in2ProgramLed As InterfacesAndClasses.LED
    Friend WithEvents _in1ProgramLed As InterfacesAndClasses.LED
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _label4 As System.Windows.Forms.Label
    Friend WithEvents _belEinLed As InterfacesAndClasses.LED
    Friend WithEvents _belBlinkLed As InterfacesAndClasses.LED
    Friend WithEvents _label5 As System.Windows.Forms.Label
    Friend WithEvents _out1Led As InterfacesAndClasses.LED
    Friend WithEvents _out2Led As InterfacesAndClasses.LED
    Friend WithEvents _ledOut3 As InterfacesAndClasses.LED
End Class
