Imports System.Data.OleDb
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls of the listart form as fields. The controls include text boxes, combo
    ''' boxes, labels, buttons, check and radio buttons, tab pages, picture boxes, a grid, a group
    ''' box and a timer. Each control field is Friend WithEvents, so any code in the same assembly
    ''' can reach it, and handlers attached with Handles clauses follow whichever instance the field
    ''' currently holds. Every field holds Nothing until a control is assigned to it, so touching a
    ''' control property before then throws NullReferenceException. The Partial keyword lets other
    ''' declarations of listart add members to this same type.
    ''' </summary>
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Items stores Objects, so SelectedItem returns Object and the visible text comes from
    ''' ToString or DisplayMember. Reading the selection as a specific type needs a cast, and that
    ''' cast fails if an item of another type was added.
    ''' </summary>
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because the field is WithEvents, a handler declared with Handles Button17.Click follows
    ''' whatever Button the field holds. Assigning a new Button moves the handler to it, and
    ''' assigning Nothing leaves clicks unhandled.
    ''' </summary>
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A TabPage shows only once it is in a TabControl's TabPages collection. Controls placed on it
    ''' are its children, so their Location is measured from the page's corner, and they are hidden
    ''' whenever another page is selected.
    ''' </summary>
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaxLength, 32767 by default, limits only what the user types. Text assigned from code can be
    ''' longer, so any length a stored value must respect has to be checked separately.
    ''' </summary>
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    ''' <summary>
    ''' Changing pages raises the TabControl's Selecting event, which can cancel the change, before
    ''' the page switches, and Selected after it. The page itself raises neither.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text reads as an empty String, not Nothing, when the box is empty. Assigning Nothing
    ''' to it also leaves it reading as an empty String.
    ''' </summary>
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled to False on a TabPage disables the controls on it but still lets the user
    ''' select the tab. Visible, Show and Hide have no effect on a TabPage, so hiding a tab means
    ''' removing it from TabPages.
    ''' </summary>
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' RadioButton1 to RadioButton3 share exclusivity only if they share a parent. The same holds
    ''' for 4 to 6, 7 to 9, 10 and 11, and 12 and 13. Declaration order plays no part in this.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' With AutoCheck on, a click checks this button and unchecks the checked sibling in its group,
    ''' and CheckedChanged is raised for both buttons. A handler shared by the group must test
    ''' Checked to act only on the newly checked one.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, that is visible and enabled.
    ''' On a disabled button it does nothing.
    ''' </summary>
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The caption on the tab comes from the page's Text property. The field name never appears on
    ''' screen, so renaming one does not change the other.
    ''' </summary>
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Button19 As System.Windows.Forms.Button
    ''' <summary>
    ''' mostrar_carta and mostrar_en_carta are two separate CheckBoxes with close names. Code that
    ''' sets one does not update the other.
    ''' </summary>
    Friend WithEvents mostrar_carta As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Label cannot take keyboard focus. When its access key is pressed, focus goes to the next
    ''' control in TabIndex order, so TabIndex values decide which input the key reaches.
    ''' </summary>
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    ''' <summary>
    ''' no is an ordinary identifier in Visual Basic, not a keyword, so references to it need no
    ''' brackets.
    ''' </summary>
    Friend WithEvents no As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    ''' <summary>
    ''' img_cal_nom2, rut_no and the other Labels in this area hold only display text, so any value
    ''' read back from them is a String.
    ''' </summary>
    Friend WithEvents img_cal_nom2 As System.Windows.Forms.Label
    Friend WithEvents rut_no As System.Windows.Forms.Label
    ''' <summary>
    ''' Because identifiers are case-insensitive, a reference typed as imagen_calidad resolves to
    ''' imagen_Calidad. It does not resolve to imagen_calidad_red, which is a different field.
    ''' </summary>
    Friend WithEvents imagen_calidad_red As System.Windows.Forms.PictureBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    ''' <summary>
    ''' Checked is True whenever CheckState is not Unchecked. With ThreeState on, an Indeterminate
    ''' box therefore still reads as Checked, and only CheckState tells the two apart.
    ''' </summary>
    Friend WithEvents mostrar_en_carta As System.Windows.Forms.CheckBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    ''' <summary>
    ''' Lines splits Text on line breaks into a new array each time it is read. Changing an element
    ''' of that array does not change the text, so the whole array must be assigned back.
    ''' </summary>
    Friend WithEvents descripcion_alta As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    ''' <summary>
    ''' rut_img_calidad is a Label, so a path kept in its Text is only as current as the last
    ''' assignment to it.
    ''' </summary>
    Friend WithEvents rut_img_calidad As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous Image. Code that
    ''' replaces images repeatedly keeps each old one alive until it is disposed or collected.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents imagen_Calidad As System.Windows.Forms.PictureBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents rf1 As System.Windows.Forms.Label
    ''' <summary>
    ''' fam1 completes the fam series of ten ComboBoxes. It is declared apart from fam2 to fam10.
    ''' </summary>
    Friend WithEvents fam1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler may touch these
    ''' controls directly. Tick is delayed while that thread is busy, and ticks never overlap a
    ''' running handler. Interval is in milliseconds.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextChanged fires for changes made from code as well as by the user. A handler that writes
    ''' Text back into the same box raises the event again.
    ''' </summary>
    Friend WithEvents cod_prove As System.Windows.Forms.TextBox
    ''' <summary>
    ''' prove follows the ComboBox rules noted on combi17. Text may hold typed text while
    ''' SelectedIndex stays at -1.
    ''' </summary>
    Friend WithEvents prove As System.Windows.Forms.ComboBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBoxes are independent of each other, unlike radio buttons, so any combination of
    ''' CheckBox8 to CheckBox10 can be checked at once. Code that needs only one must enforce that
    ''' itself.
    ''' </summary>
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SelectedIndex accepts -1, which clears the selection, or 0 to Items.Count - 1. Any other
    ''' value throws ArgumentOutOfRangeException. For example, with 3 items, 3 throws and 2 selects
    ''' the last item.
    ''' </summary>
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox39 As System.Windows.Forms.ComboBox
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox40 As System.Windows.Forms.ComboBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox41 As System.Windows.Forms.ComboBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox42 As System.Windows.Forms.ComboBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox43 As System.Windows.Forms.ComboBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox44 As System.Windows.Forms.ComboBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndexChanged fires when SelectedIndex is set from code, not only when the user picks
    ''' an item. Filling or resetting this box in code can therefore run its handler.
    ''' </summary>
    Friend WithEvents ComboBox45 As System.Windows.Forms.ComboBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox46 As System.Windows.Forms.ComboBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox47 As System.Windows.Forms.ComboBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents TextBox104 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox48 As System.Windows.Forms.ComboBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents TextBox105 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox49 As System.Windows.Forms.ComboBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents TextBox106 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox50 As System.Windows.Forms.ComboBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents TextBox107 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox51 As System.Windows.Forms.ComboBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents TextBox108 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox52 As System.Windows.Forms.ComboBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents TextBox109 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox53 As System.Windows.Forms.ComboBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    ''' <summary>
    ''' If DialogResult is set on a button, clicking it on a form shown with ShowDialog sets the
    ''' form's DialogResult and closes it after the Click handlers run.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' ReadOnly keeps a TextBox selectable and copyable but blocks typing. Enabled set to False
    ''' greys it out and blocks focus as well. Neither one stops code from assigning Text.
    ''' </summary>
    Friend WithEvents TextBox110 As System.Windows.Forms.TextBox
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents ComboBox54 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab moves focus through these boxes in TabIndex order, not declaration order. Controls with
    ''' TabStop False are skipped.
    ''' </summary>
    Friend WithEvents TextBox111 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox112 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox113 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox114 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox115 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox116 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox117 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox118 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox120 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox121 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox122 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox123 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox124 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox125 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox126 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox127 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox128 As System.Windows.Forms.TextBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    ''' <summary>
    ''' FindStringExact returns the index of the first item whose text matches, ignoring case, or -1
    ''' if none matches. Its result can be passed straight to SelectedIndex, since -1 clears the
    ''' selection.
    ''' </summary>
    Friend WithEvents pb_grupo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label328 As System.Windows.Forms.Label
    Friend WithEvents Label329 As System.Windows.Forms.Label
    ''' <summary>
    ''' CInt on text allows leading and trailing spaces and rounds halves to even. So CInt(" 5 ")
    ''' gives 5, CInt("2.5") gives 2 and CInt("3.5") gives 4 where the period is the decimal
    ''' separator. CInt("5 x") throws InvalidCastException.
    ''' </summary>
    Friend WithEvents TextBox231 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Setting Checked in code raises CheckedChanged but not Click. Logic placed only in a Click
    ''' handler does not run when the box is changed programmatically.
    ''' </summary>
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Tabs appear in the order of the TabPages collection. The numbers in these names and the
    ''' order of these declarations play no part in it.
    ''' </summary>
    Friend WithEvents TabPage30 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage31 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' cant_Art holds text, so the conversion and culture rules noted on min_gratu and beneficio
    ''' apply.
    ''' </summary>
    Friend WithEvents cant_Art As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When AutoSize is on, long text widens a Label on a single line instead of wrapping. Text
    ''' read back is exactly what was last assigned.
    ''' </summary>
    Friend WithEvents desc_art As System.Windows.Forms.Label
    ''' <summary>
    ''' id_Art and id_lote are Labels, so the ids they show are Strings. Numeric use needs a
    ''' conversion, and that conversion fails on empty text.
    ''' </summary>
    Friend WithEvents id_Art As System.Windows.Forms.Label
    Friend WithEvents id_lote As System.Windows.Forms.Label
    Friend WithEvents Label330 As System.Windows.Forms.Label
    Friend WithEvents Label331 As System.Windows.Forms.Label
    Friend WithEvents Label332 As System.Windows.Forms.Label
    Friend WithEvents Label333 As System.Windows.Forms.Label
    ''' <summary>
    ''' Click handlers run on the UI thread. A long query or file operation inside one freezes the
    ''' whole form, including Timer ticks, until it returns.
    ''' </summary>
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid4 is a DataGridView, not the older DataGrid control, despite its name. The new-row
    ''' rule noted on DataGridView1 applies to it too.
    ''' </summary>
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Label334 As System.Windows.Forms.Label
    Friend WithEvents DR As System.Windows.Forms.ComboBox
    Friend WithEvents Label335 As System.Windows.Forms.Label
    Friend WithEvents MR As System.Windows.Forms.TextBox
    Friend WithEvents Label336 As System.Windows.Forms.Label
    ''' <summary>
    ''' CDbl on text uses the current culture. Where the comma is a thousands separator, CDbl("1,5")
    ''' gives 15; where it is the decimal separator, the same call gives 1.5.
    ''' </summary>
    Friend WithEvents cant_promo3x2 As System.Windows.Forms.TextBox
    Friend WithEvents Label337 As System.Windows.Forms.Label
    Friend WithEvents Label338 As System.Windows.Forms.Label
    Friend WithEvents Label339 As System.Windows.Forms.Label
    Friend WithEvents Label340 As System.Windows.Forms.Label
    Friend WithEvents Label341 As System.Windows.Forms.Label
    Friend WithEvents Label342 As System.Windows.Forms.Label
    Friend WithEvents Label343 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 is a container, so radio buttons placed in it form a group separate from those
    ''' outside it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These Labels are declared out of numeric order. Declaration order affects neither layout nor
    ''' drawing, which follow Location, Controls collection order and z-order.
    ''' </summary>
    Friend WithEvents Label356 As System.Windows.Forms.Label
    Friend WithEvents Label357 As System.Windows.Forms.Label
    Friend WithEvents Label354 As System.Windows.Forms.Label
    Friend WithEvents Label355 As System.Windows.Forms.Label
    Friend WithEvents Label352 As System.Windows.Forms.Label
    Friend WithEvents Label353 As System.Windows.Forms.Label
    Friend WithEvents Label350 As System.Windows.Forms.Label
    Friend WithEvents Label351 As System.Windows.Forms.Label
    Friend WithEvents Label348 As System.Windows.Forms.Label
    Friend WithEvents Label349 As System.Windows.Forms.Label
    Friend WithEvents Label346 As System.Windows.Forms.Label
    Friend WithEvents Label347 As System.Windows.Forms.Label
    Friend WithEvents Label344 As System.Windows.Forms.Label
    Friend WithEvents Label345 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares Private fields. Both start as Nothing rather than an empty
    ''' string. The comparison divisor_iva = "" is True for Nothing in Visual Basic, but
    ''' divisor_iva.Length throws NullReferenceException.
    ''' </summary>
    Dim divisor_iva As String
    ''' <summary>
    ''' n_familia is Public on a Public form, so any code holding a reference to this form can set
    ''' it. It is not Shared, so each form instance keeps its own copy, and it starts as Nothing.
    ''' </summary>
    Public n_familia As String
End Class
