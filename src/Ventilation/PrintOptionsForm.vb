' Declares the fields of a Windows Forms dialog for print settings: WithEvents references to
' labels, text boxes, check boxes, combo boxes, radio buttons, buttons, panels and tab pages, plus
' a PrintDocument and a PrintPreviewDialog. The DesignerGenerated attribute marks the class as
' Windows Forms designer output, and Partial lets other declarations of PrintOptionsForm add
' members to the same class. Next to the controls it keeps two Boolean flags, a PrintOptions2
' object and three Decimal values, all of them class-level state that any member of the class can
' read.
Imports System.Data.OleDb
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Drawing.Point
Imports System.Drawing.Printing
Imports PdfSharp.Drawing
Imports PdfSharp
Imports PdfSharp.Pdf
Imports RVent2
Imports RVent1

Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents. Assigning an instance attaches any handler whose
    ''' Handles clause names that field, and replacing the instance detaches the old one. Renaming a
    ''' field therefore breaks every Handles clause that refers to it. The number words in the label
    ''' names do not match their order here, so find a control by its field name, not by its
    ''' position.
    ''' </summary>
    Friend WithEvents TwelfthLabel As System.Windows.Forms.Label
    Friend WithEvents BP5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents BP4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents BP3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents FifteenthLabel As System.Windows.Forms.Label
    Friend WithEvents BP2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixteenthLabel As System.Windows.Forms.Label
    Friend WithEvents BP1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents EighteenthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdTabPage As System.Windows.Forms.TabPage
    Friend WithEvents EighthPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstRowLabel As System.Windows.Forms.Label
    Friend WithEvents FirstRowTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdRowLabel As System.Windows.Forms.Label
    Friend WithEvents SecondRowLabel As System.Windows.Forms.Label
    Friend WithEvents SecondRowTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NineteenthLabel As System.Windows.Forms.Label
    Friend WithEvents SeventeenthLabel As System.Windows.Forms.Label
    Friend WithEvents TenthPanel As System.Windows.Forms.Panel
    Friend WithEvents ThirtiethLabel As System.Windows.Forms.Label
    Friend WithEvents ThirtyFirstLabel As System.Windows.Forms.Label
    Friend WithEvents ThirtySecondLabel As System.Windows.Forms.Label
    Friend WithEvents Input4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwentySeventhLabel As System.Windows.Forms.Label
    Friend WithEvents TwentyEighthLabel As System.Windows.Forms.Label
    Friend WithEvents TwentyNinthLabel As System.Windows.Forms.Label
    Friend WithEvents Input3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwentyFourthLabel As System.Windows.Forms.Label
    Friend WithEvents TwentyFifthLabel As System.Windows.Forms.Label
    Friend WithEvents TwentySixthLabel As System.Windows.Forms.Label
    Friend WithEvents Input2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwentyFirstLabel As System.Windows.Forms.Label
    Friend WithEvents TwentySecondLabel As System.Windows.Forms.Label
    Friend WithEvents TwentyThirdLabel As System.Windows.Forms.Label
    Friend WithEvents Input1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirtyThirdLabel As System.Windows.Forms.Label
    Friend WithEvents ThirtyFourthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents LogoCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptCaddatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptPreisdatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptAusdatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptMomdatCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A PrintDocument raises BeginPrint, then PrintPage once for each page while its handler sets
    ''' HasMorePages to True, and then EndPrint. Any page layout for this form is done in those
    ''' event handlers.
    ''' </summary>
    Friend WithEvents MainPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents KennPSt2Check As System.Windows.Forms.CheckBox
    Friend WithEvents KennDifCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennPv1Check As System.Windows.Forms.CheckBox
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents PdfCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A PrintPreviewDialog renders the PrintDocument assigned to its Document property. Without
    ''' one it has nothing to show, and the same PrintPage handlers run for the preview as for real
    ''' printing.
    ''' </summary>
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents KennEtatotLrCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennnMCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennDrallPwCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FifthButton As System.Windows.Forms.Button
    Friend WithEvents SixthButton As System.Windows.Forms.Button
    Friend WithEvents KenndPgleichCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThirtyFifthLabel As System.Windows.Forms.Label
    Friend WithEvents NinthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NinthPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Windows Forms makes radio buttons in one parent container mutually exclusive, so moving one
    ''' of these two into another panel lets both be checked at once.
    ''' </summary>
    Friend WithEvents SecondRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FirstRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThirtySixthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirtySeventhLabel As System.Windows.Forms.Label
    Friend WithEvents SecondChoiceBox As System.Windows.Forms.ComboBox
    Friend WithEvents ThirtyEighthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdChoiceBox As System.Windows.Forms.ComboBox
    Friend WithEvents FourthTabPage As System.Windows.Forms.TabPage
    Friend WithEvents NinthChoiceBox As System.Windows.Forms.ComboBox
    Friend WithEvents TwentiethLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhButton As System.Windows.Forms.Button
    Friend WithEvents FifthTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FirstChoiceButton As System.Windows.Forms.Button
    Friend WithEvents AtexCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ExtraPanel As System.Windows.Forms.Panel
    Friend WithEvents FortiethLabel As System.Windows.Forms.Label
    Friend WithEvents TenthChoiceBox As System.Windows.Forms.ComboBox
    Friend WithEvents ThirtyNinthLabel As System.Windows.Forms.Label
    Friend WithEvents BlocklagerCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FepaCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptTdat3Check As System.Windows.Forms.CheckBox
    Friend WithEvents PoptTdat2Check As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A Boolean field starts as False, so the flag stays False until code in the class sets it.
    ''' </summary>
    Private _isInitialized As Boolean
    ''' <summary>
    ''' Declared Friend, this options object can be read or replaced by any code in the same
    ''' assembly, not only by the form itself.
    ''' </summary>
    Friend Options As AppState.PrintOptions2
    ''' <summary>
    ''' Also starts as False and changes only when the class assigns it.
    ''' </summary>
    Private _duplicatePagesFound As Boolean

    ''' <summary>
    ''' One declaration gives all three names the type Decimal and Friend access, and each one
    ''' starts at 0 until it is assigned.
    ''' </summary>
    Friend MaxLimit, ValueTwo, PnLimit As Decimal

End Class
End Namespace
