Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a different control to a
    ''' field moves those handlers onto it. NumericUpDown.Value is a Decimal and throws
    ''' ArgumentOutOfRangeException if set outside Minimum to Maximum.
    ''' </summary>
    Friend WithEvents NumericSpinner As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen, so an index read from these combos can fall
    ''' outside the item list.
    ''' </summary>
    Friend WithEvents ChoiceCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents ActionButton1 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents ActionButton2 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents ActionButton3 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents SectionGroup1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChoiceCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents ActionButton4 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel11 As System.Windows.Forms.Label
    Friend WithEvents ActionButton5 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel12 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel13 As System.Windows.Forms.Label
    Friend WithEvents ActionButton6 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel14 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel15 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The colour, font and file dialogs are components, not child controls, so they never appear
    ''' in the layout. Each is one shared instance, so its Color, Font or FileName carries over from
    ''' the previous ShowDialog unless it is set before the next one.
    ''' </summary>
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents FilePicker As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' One ToolTip component serves every control. Each control's text is set through SetToolTip
    ''' rather than through a property on the control.
    ''' </summary>
    Friend WithEvents HintTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents ActionButton7 As System.Windows.Forms.Button
    Friend WithEvents ActionButton8 As System.Windows.Forms.Button
    Friend WithEvents ActionButton9 As System.Windows.Forms.Button
    Friend WithEvents SectionGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChoiceCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel16 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo4 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel17 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo5 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel18 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo6 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel19 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo7 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel20 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo8 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel21 As System.Windows.Forms.Label
    Friend WithEvents SectionGroup3 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton10 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel22 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel23 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck3 As System.Windows.Forms.CheckBox
    Friend WithEvents CaptionLabel24 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel25 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel26 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel27 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel28 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel29 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel30 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel31 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel32 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel33 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel34 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel35 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel36 As System.Windows.Forms.Label
    ''' <summary>
    ''' TrackBar.Value is an Integer and throws ArgumentOutOfRangeException when set outside Minimum
    ''' to Maximum, so a stored setting must be clamped before it is loaded here.
    ''' </summary>
    Friend WithEvents ValueSlider1 As System.Windows.Forms.TrackBar
    Friend WithEvents ChoiceCombo9 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel37 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel38 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel39 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel40 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel41 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel42 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel43 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel44 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel45 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel46 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel47 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel48 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel49 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel50 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel51 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel52 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel53 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel54 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel55 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel56 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel57 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel58 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel59 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel60 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel61 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo10 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel62 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo11 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel63 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck4 As System.Windows.Forms.CheckBox
    Friend WithEvents CaptionLabel64 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel65 As System.Windows.Forms.Label
    Friend WithEvents ValueSlider2 As System.Windows.Forms.TrackBar
    Friend WithEvents CaptionLabel66 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel67 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Get and Set pass _savedSettings through with no check, so whatever the caller assigns is
    ''' exactly what the next read returns. Nothing here fills the controls from it or writes the
    ''' controls back into it.
    ''' </summary>
    Public Property ExtraSettings As AppSettings
        Get
            Return _savedSettings
        End Get
        Set(value As AppSettings)
            ' Only the field changes here. No control on the form is refreshed by this assignment.
            _savedSettings = value
        End Set
    End Property

End Class
