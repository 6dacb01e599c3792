Imports MySql.Data
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class alta_articulo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets a method in this class attach to the control's events with a Handles
    ''' clause. Assigning a new control to the field moves those handlers to the new control. While
    ''' the field is Nothing, no events are raised.
    ''' </summary>
    Friend WithEvents Label96 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked is True both when CheckState is Checked and when it is Indeterminate. Code that
    ''' reads only Checked cannot tell those two states apart if ThreeState is turned on.
    ''' </summary>
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Panel1 is a container, so its Visible and Enabled settings flow down to every control placed
    ''' inside it. Hiding or disabling the panel hides or disables its children as well.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The same parent-container rule applies to RadioButton1 to RadioButton4. Moving one of them
    ''' into or out of Panel1 changes which buttons clear each other.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Button20 and Button21 do nothing until some handler is attached to their Click event.
    ''' </summary>
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox.Text returns an empty String rather than Nothing when nothing is typed. Code that
    ''' converts tag_n_m to a number must handle the empty case, or the parse throws.
    ''' </summary>
    Friend WithEvents tag_n_m As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGrid1 and DataGrid4 are DataGridView controls, so the DataGridView API applies to them,
    ''' not the older DataGrid one.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Label99 As System.Windows.Forms.Label
    ''' <summary>
    ''' tag_n follows the same rule as tag_n_m: its Text is a String, and it is empty when the box
    ''' is blank.
    ''' </summary>
    Friend WithEvents tag_n As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage is shown only once it is in a TabControl's TabPages. Controls on an unselected
    ''' page keep their values while they are out of view.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Every pbt band from 1 to 9 has all of min, max, Umin, Umax, T, imp_vari and cr. pbt2min and
    ''' pbt2max are declared away from the other bounds, so the declaration order is no guide to
    ''' which fields exist.
    ''' </summary>
    Friend WithEvents pbt1max As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The band fields are separate TextBoxes, not an array. Code that walks bands 1 to 9 must name
    ''' each field, so band 4 needs pbt4min and pbt4max spelled out.
    ''' </summary>
    Friend WithEvents pbt1min As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label100 to Label108 take no keyboard input, so their Text changes only when code sets it.
    ''' </summary>
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    ''' <summary>
    ''' Bands 9 down to 3 are declared with max before min. Band 2's pair is split, with pbt2min
    ''' here and pbt2max further down.
    ''' </summary>
    Friend WithEvents pbt9max As System.Windows.Forms.TextBox
    Friend WithEvents pbt9min As System.Windows.Forms.TextBox
    Friend WithEvents pbt8max As System.Windows.Forms.TextBox
    Friend WithEvents pbt8min As System.Windows.Forms.TextBox
    Friend WithEvents pbt7max As System.Windows.Forms.TextBox
    Friend WithEvents pbt7min As System.Windows.Forms.TextBox
    Friend WithEvents pbt6max As System.Windows.Forms.TextBox
    Friend WithEvents pbt6min As System.Windows.Forms.TextBox
    Friend WithEvents pbt5max As System.Windows.Forms.TextBox
    Friend WithEvents pbt5min As System.Windows.Forms.TextBox
    Friend WithEvents pbt4max As System.Windows.Forms.TextBox
    Friend WithEvents pbt4min As System.Windows.Forms.TextBox
    Friend WithEvents pbt3max As System.Windows.Forms.TextBox
    Friend WithEvents pbt3min As System.Windows.Forms.TextBox
    Friend WithEvents pbt2min As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    ''' <summary>
    ''' Field order here is band 1 first, then 9 down to 2. The same order repeats for the T,
    ''' Umax/Umin and cr groups.
    ''' </summary>
    Friend WithEvents pbt1imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt9imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt8imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt7imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt6imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt5imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt4imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt3imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents pbt2imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each T box holds text only. A numeric value for, say, band 3 comes from parsing pbt3T.Text,
    ''' and a blank box gives an empty String.
    ''' </summary>
    Friend WithEvents pbt1T As System.Windows.Forms.TextBox
    Friend WithEvents pbt9T As System.Windows.Forms.TextBox
    Friend WithEvents pbt8T As System.Windows.Forms.TextBox
    Friend WithEvents pbt7T As System.Windows.Forms.TextBox
    Friend WithEvents pbt6T As System.Windows.Forms.TextBox
    Friend WithEvents pbt5T As System.Windows.Forms.TextBox
    Friend WithEvents pbt4T As System.Windows.Forms.TextBox
    Friend WithEvents pbt3T As System.Windows.Forms.TextBox
    Friend WithEvents pbt2T As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    ''' <summary>
    ''' Umax and Umin are declared max before min, matching the order used for the max/min bounds.
    ''' </summary>
    Friend WithEvents pbt1Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt1Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt9Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt9Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt8Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt8Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt7Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt7Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt6Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt6Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt5Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt5Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt4Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt4Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt3Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt3Umin As System.Windows.Forms.TextBox
    Friend WithEvents pbt2Umax As System.Windows.Forms.TextBox
    Friend WithEvents pbt2Umin As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is chosen. In that state SelectedItem is Nothing, while
    ''' Text can still hold typed input if DropDownStyle allows editing.
    ''' </summary>
    Friend WithEvents pb_grupo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The cr boxes follow the same band order as the imp_vari and T groups.
    ''' </summary>
    Friend WithEvents pbt1cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt9cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt8cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt7cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt6cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt5cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt4cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt3cr As System.Windows.Forms.TextBox
    Friend WithEvents pbt2cr As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' pbt2max completes the max bounds for bands 1 to 9.
    ''' </summary>
    Friend WithEvents pbt2max As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    ''' <summary>
    ''' pb_grupo2 is a separate ComboBox with its own items and selection. Changing pb_grupo does
    ''' not change it unless a handler does so.
    ''' </summary>
    Friend WithEvents pb_grupo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox8 and CheckBox9 are independent of each other. Unlike radio buttons, checking one
    ''' never clears the other.
    ''' </summary>
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' cant_promo3x2 is a plain TextBox, so any quantity in it arrives as text and must be parsed
    ''' before use.
    ''' </summary>
    Friend WithEvents cant_promo3x2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DR is a ComboBox, which offers a list of items, while MR beside it is a TextBox that takes
    ''' free text.
    ''' </summary>
    Friend WithEvents DR As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents MR As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button24 to Button26 are declared in descending order. The order of declaration does not set
    ''' their position or tab order, which come from Location and TabIndex.
    ''' </summary>
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    ''' <summary>
    ''' When AllowUserToAddRows is True, a DataGridView keeps a placeholder new row. Rows.Count is
    ''' then one higher than the number of data rows, so loops over Rows must skip the row whose
    ''' IsNewRow is True.
    ''' </summary>
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' cant_Art is the only editable field in this group; desc_art, id_Art and id_lote are Labels.
    ''' </summary>
    Friend WithEvents cant_Art As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Label cannot be edited by the user, so desc_art, id_Art and id_lote show only what code
    ''' writes into their Text.
    ''' </summary>
    Friend WithEvents desc_art As System.Windows.Forms.Label
    Friend WithEvents id_Art As System.Windows.Forms.Label
    Friend WithEvents id_lote As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 is also a container. Radio buttons placed inside it would form their own group,
    ''' apart from those in Panel1 or on the form.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Label344 to Label357 are declared in pairs, with the higher pair first. Their on-screen
    ''' arrangement comes from each label's Location, not from this order.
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
    ''' <summary>
    ''' Label345 closes the pairs that begin at Label356. Like the other labels, it only displays
    ''' text, and any value read back from it comes out as a String.
    ''' </summary>
    Friend WithEvents Label345 As System.Windows.Forms.Label

    ''' <summary>
    ''' n_familia is Public, so it can be read or set from outside the form. It is Nothing until
    ''' something assigns it, and calling a String method on it before then throws.
    ''' </summary>
    Public n_familia As String
End Class
