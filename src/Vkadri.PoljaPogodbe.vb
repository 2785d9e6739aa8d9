' Declares, as fields of a Windows Forms form, a set of data-entry controls (text boxes, check
' boxes, combo boxes and labels) together with the panels, group boxes and table layouts that can
' hold them. Every field is declared WithEvents, so any method of the class whose Handles clause
' names the field is attached to whatever control the field holds, and assigning a different
' control moves those handlers to it. No control is created here, so each field stays Nothing
' until assigned, and touching its members before then throws NullReferenceException.
Partial Public Class Vkadri
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Public fields such as this label can be reached from any assembly, while the Friend fields
    ''' stay visible only inside their own assembly, so outside code can change these labels but not
    ''' the inputs.
    ''' </summary>
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ddelodajaleckraj As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPoste3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared as DGcombobox instead of the standard ComboBox, so only members that DGcombobox
    ''' exposes are available through this field.
    ''' </summary>
    Friend WithEvents ddelodajalecposta As DGcombobox
    Public WithEvents ddelodajaleculica As System.Windows.Forms.TextBox
    Friend WithEvents jeupokojen As System.Windows.Forms.CheckBox
    Friend WithEvents opisinvalidnosti As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents stopnjainvalidnosti As System.Windows.Forms.TextBox
    Friend WithEvents dopolnilnodelo As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ddelodajalecime As System.Windows.Forms.TextBox
    Friend WithEvents ddelodajalecmaticna As System.Windows.Forms.TextBox
    Friend WithEvents oznakaaop As System.Windows.Forms.TextBox
    Friend WithEvents ben As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents prispevekben As DGcombobox
    Friend WithEvents izravnava As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The five numbered check boxes are separate fields rather than an array, so code that reads
    ''' or sets all of them must name each field in turn.
    ''' </summary>
    Friend WithEvents posebni5 As System.Windows.Forms.CheckBox
    Friend WithEvents posebni4 As System.Windows.Forms.CheckBox
    Friend WithEvents posebni3 As System.Windows.Forms.CheckBox
    Friend WithEvents posebni2 As System.Windows.Forms.CheckBox
    Friend WithEvents posebni1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents del_mesto As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents izobrazba As System.Windows.Forms.TextBox
    Friend WithEvents izobrazbao As System.Windows.Forms.TextBox
    Friend WithEvents stopnjastrokovneusposobljenosti As System.Windows.Forms.TextBox
    Friend WithEvents detasiran As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Typed as UCdate instead of a standard date picker, so its value is read through whatever
    ''' members UCdate exposes.
    ''' </summary>
    Friend WithEvents datumpogodbe As UCdate
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents poklicnaziv As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents dm As DGcombobox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents konkurencnaklavzula As System.Windows.Forms.CheckBox
    Friend WithEvents vrstapogodbe As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents vzrok_odhoda As System.Windows.Forms.TextBox
    Friend WithEvents nacinprenehanja As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents razporeditevdelcasa As System.Windows.Forms.TextBox
    Friend WithEvents krajdela As System.Windows.Forms.TextBox
    Friend WithEvents razlogzadolocencas As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is a standard ComboBox, unlike the DGcombobox fields, so it exposes only the
    ''' ordinary Windows Forms combo box members.
    ''' </summary>
    Friend WithEvents delovnorazmerje As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Typed as NumericTextbox instead of a plain TextBox, so the members it offers come from that
    ''' class.
    ''' </summary>
    Friend WithEvents urtedensko As NumericTextbox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Label73 As System.Windows.Forms.Label
    Public WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents mednarodnaodlocba As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the other text boxes here, this one holds only what was typed into it, and any parsing
    ''' or checking of that text has to happen wherever the value is read.
    ''' </summary>
    Friend WithEvents drugapogodba As System.Windows.Forms.TextBox

End Class
