Imports System.IO.IsolatedStorage
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dongwuControl
    Inherits System.Windows.Forms.UserControl

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label27 As Label
    ''' <summary>
    ''' Button0, Button17 and Button_clearWeb are the only Button fields in the class. Any button
    ''' click handled through a Handles clause here must name one of these three.
    ''' </summary>
    Friend WithEvents Button0 As Button
    Friend WithEvents Button17 As Button
    ''' <summary>
    ''' ComboBox12 down to ComboBox1 and CheckBox12 down to CheckBox1 are declared in descending
    ''' order. There are twelve of each, and their numbers match one to one.
    ''' </summary>
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    ''' <summary>
    ''' TabPage3, like TabPage1, TabPage2 and TabPage4, is a page field only. Which controls a page
    ''' holds depends on how they are added, not on where they are declared.
    ''' </summary>
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents GroupBox4 As GroupBox
    ''' <summary>
    ''' The numbering jumps here. Combo boxes and check boxes use the suffixes 96 to 106 plus 111,
    ''' which is twelve values. The text boxes put 100 or 200 in front of those same suffixes. For
    ''' example, ComboBox96, CheckBox96, TextBox10096 and TextBox20096 all end in 96.
    ''' </summary>
    Friend WithEvents ComboBox111 As ComboBox
    Friend WithEvents ComboBox106 As ComboBox
    Friend WithEvents ComboBox105 As ComboBox
    Friend WithEvents ComboBox104 As ComboBox
    Friend WithEvents ComboBox103 As ComboBox
    Friend WithEvents ComboBox102 As ComboBox
    Friend WithEvents ComboBox101 As ComboBox
    Friend WithEvents ComboBox100 As ComboBox
    Friend WithEvents ComboBox99 As ComboBox
    Friend WithEvents ComboBox98 As ComboBox
    Friend WithEvents ComboBox97 As ComboBox
    Friend WithEvents ComboBox96 As ComboBox
    Friend WithEvents CheckBox111 As CheckBox
    Friend WithEvents CheckBox106 As CheckBox
    Friend WithEvents CheckBox105 As CheckBox
    Friend WithEvents CheckBox104 As CheckBox
    Friend WithEvents CheckBox103 As CheckBox
    Friend WithEvents CheckBox102 As CheckBox
    Friend WithEvents CheckBox101 As CheckBox
    Friend WithEvents CheckBox100 As CheckBox
    Friend WithEvents CheckBox99 As CheckBox
    Friend WithEvents CheckBox98 As CheckBox
    Friend WithEvents CheckBox97 As CheckBox
    Friend WithEvents CheckBox96 As CheckBox
    ''' <summary>
    ''' Most 200-prefixed text boxes are declared directly before a Label. TextBox20099, 20098 and
    ''' 20097 are declared together, followed by Label36 to Label38. The label numbers, which start
    ''' at 28 here, run on their own and do not follow the suffixes.
    ''' </summary>
    Friend WithEvents TextBox200111 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox200106 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox200105 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox200104 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox200110 As TextBox
    Friend WithEvents TextBox200109 As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents TextBox200107 As TextBox
    Friend WithEvents Label63 As Label
    ''' <summary>
    ''' In this 100-prefixed group every text box is followed directly by its own label, Label64 to
    ''' Label75. The suffix order matches the combo box list above.
    ''' </summary>
    Friend WithEvents TextBox10039 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents TextBox10037 As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents TextBox10040 As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents TextBox10038 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents TextBox10034 As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents TextBox10033 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents TextBox10035 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents TextBox10036 As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents TextBox10046 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents TextBox100110 As TextBox
    Friend WithEvents Label73 As Label
    Friend WithEvents TextBox100109 As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents TextBox100107 As TextBox
    Friend WithEvents Label75 As Label
    ''' <summary>
    ''' These four check boxes do not use numeric names. Each carries a letter code followed by a
    ''' trailing 2 or 3.
    ''' </summary>
    Friend WithEvents CheckBox_kjyc2 As CheckBox
    Friend WithEvents CheckBox_kjyc3 As CheckBox
    Friend WithEvents CheckBox_kjqy2 As CheckBox
    Friend WithEvents CheckBox_kjqy3 As CheckBox
    ''' <summary>
    ''' Button_clearWeb is declared like every other control. Its click behaviour comes only from
    ''' whatever handler names it.
    ''' </summary>
    Friend WithEvents Button_clearWeb As Button

    ''' <summary>
    ''' The fields from here on are plain fields, not WithEvents controls. isMouseDown starts False,
    ''' and each Point starts at (0, 0) until code assigns it.
    ''' </summary>
    Private isMouseDown As Boolean
    ''' <summary>
    ''' FormLocation and mouseOffset are Private, so only code in this class can read or change
    ''' them, including code in its other partial files.
    ''' </summary>
    Private FormLocation As Point
    Private mouseOffset As Point
    ''' <summary>
    ''' Newlocation and formchat are Public, unlike the fields above, so other classes can read and
    ''' replace them. formchat is Nothing until something assigns it. Reaching a member through it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Public Newlocation As Point
    Public formchat As FormChat


    ''' <summary>
    ''' At class level, Dim makes isInit Private, like the fields above. As a Boolean it starts
    ''' False in every new dongwuControl instance.
    ''' </summary>
    Dim isInit As Boolean
End Class
