' Declares the controls and private state of a Windows Forms screen: panels, a header picture box,
' a status strip with a date and time label, five timers, and label sets grouped by the prefixes
' gr1 through gr8, where a group can have item, id and price labels, a description label, a
' picture box and an imp_sumar label. Because the class is Partial and every control field is
' declared WithEvents, a Handles clause anywhere in the class can attach to these controls'
' events. The plain Dim fields at the end are shared by all members of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class pantalla_bolsa
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Friend makes each control field reachable from any code in the same assembly. WithEvents means
  ''' that assigning a new control to one of these fields detaches the Handles-bound handlers from
  ''' the old control and attaches them to the new one.
  ''' </summary>
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  ''' <summary>
  ''' In the gr1 group, the art, precio and id label sets each have suffixes running from 1 to 10.
  ''' gr1_art1 is declared here, and the rest of the group follows below.
  ''' </summary>
  Friend WithEvents gr1_art1 As System.Windows.Forms.Label
  ''' <summary>
  ''' The picture box for the gr1 group. The other groups each declare their own grN_imagen, so an
  ''' image set on one group's box does not affect another group's box.
  ''' </summary>
  Friend WithEvents gr1_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents Panel5 As System.Windows.Forms.Panel
  Friend WithEvents Panel6 As System.Windows.Forms.Panel
  Friend WithEvents Panel8 As System.Windows.Forms.Panel
  ''' <summary>
  ''' A picture box separate from the per-group picture boxes, named as the screen's header.
  ''' </summary>
  Friend WithEvents cabecero_bolsa As System.Windows.Forms.PictureBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  ''' <summary>
  ''' StatusStrip1 hosts FECHA_HORA and ToolStripStatusLabel2 as items in its Items collection, not
  ''' as child controls.
  ''' </summary>
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  ''' <summary>
  ''' FECHA_HORA is a ToolStripItem, not a Control, so it has Text but is not found in the form's
  ''' Controls collection.
  ''' </summary>
  Friend WithEvents FECHA_HORA As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents gr1_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr1_art10 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr1_art9 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr1_art8 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr1_art7 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr1_art6 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr1_art5 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr1_art4 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr1_art3 As System.Windows.Forms.Label
  Friend WithEvents gr1_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr1_art2 As System.Windows.Forms.Label
  ''' <summary>
  ''' gr1_precio_1 completes the gr1 price labels, which are declared from 10 down to 1.
  ''' </summary>
  Friend WithEvents gr1_precio_1 As System.Windows.Forms.Label
  Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
  ''' <summary>
  ''' gr1_id_10 through gr1_id_1 pair by suffix with the art and precio labels above, so code that
  ''' walks the group by number must use the same suffix in all three sets.
  ''' </summary>
  Friend WithEvents gr1_id_10 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_9 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_8 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_7 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_6 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_5 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr1_id_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' gr1_imp_sumar and gr1_desc are single labels for the whole group rather than per-suffix
  ''' labels. With the imp_sumar labels declared further down, each of the eight group prefixes has
  ''' exactly one imp_sumar label.
  ''' </summary>
  Friend WithEvents gr1_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr1_desc As System.Windows.Forms.Label
  ''' <summary>
  ''' A System.Windows.Forms.Timer raises Tick on the thread that owns the form. Its handlers can
  ''' therefore set label text directly, without Invoke, and a long-running handler delays
  ''' repainting of the whole screen.
  ''' </summary>
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  ''' <summary>
  ''' The gr2 group repeats the gr1 layout: art, id and precio labels numbered 1 to 10, one
  ''' description label and one picture box.
  ''' </summary>
  Friend WithEvents gr2_art10 As System.Windows.Forms.Label
  Friend WithEvents gr2_art9 As System.Windows.Forms.Label
  Friend WithEvents gr2_art8 As System.Windows.Forms.Label
  Friend WithEvents gr2_art7 As System.Windows.Forms.Label
  Friend WithEvents gr2_art6 As System.Windows.Forms.Label
  Friend WithEvents gr2_art5 As System.Windows.Forms.Label
  Friend WithEvents gr2_art4 As System.Windows.Forms.Label
  Friend WithEvents gr2_art3 As System.Windows.Forms.Label
  Friend WithEvents gr2_art2 As System.Windows.Forms.Label
  Friend WithEvents gr2_art1 As System.Windows.Forms.Label
  Friend WithEvents gr2_desc As System.Windows.Forms.Label
  Friend WithEvents gr2_id_10 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_9 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_8 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_7 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_6 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_5 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr2_id_1 As System.Windows.Forms.Label
  Friend WithEvents gr2_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents gr2_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr2_precio_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' Declarations of the gr8 group start here. Its labels are addressed by the same id and precio
  ''' naming scheme as the other groups.
  ''' </summary>
  Friend WithEvents gr8_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr8_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr8_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr8_id_1 As System.Windows.Forms.Label
  Friend WithEvents gr8_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents gr8_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr8_precio_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' The gr7 group declares the full set of art, id and precio labels numbered 1 to 10, plus a
  ''' description label and a picture box.
  ''' </summary>
  Friend WithEvents gr7_art10 As System.Windows.Forms.Label
  Friend WithEvents gr7_art9 As System.Windows.Forms.Label
  Friend WithEvents gr7_art8 As System.Windows.Forms.Label
  Friend WithEvents gr7_art7 As System.Windows.Forms.Label
  Friend WithEvents gr7_art6 As System.Windows.Forms.Label
  Friend WithEvents gr7_art5 As System.Windows.Forms.Label
  Friend WithEvents gr7_art4 As System.Windows.Forms.Label
  Friend WithEvents gr7_art3 As System.Windows.Forms.Label
  Friend WithEvents gr7_art2 As System.Windows.Forms.Label
  Friend WithEvents gr7_art1 As System.Windows.Forms.Label
  Friend WithEvents gr7_desc As System.Windows.Forms.Label
  Friend WithEvents gr7_id_10 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_9 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_8 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_7 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_6 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_5 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr7_id_1 As System.Windows.Forms.Label
  Friend WithEvents gr7_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents gr7_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr7_precio_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' The gr5 group follows the same numbered art, id and precio scheme as gr7.
  ''' </summary>
  Friend WithEvents gr5_art10 As System.Windows.Forms.Label
  Friend WithEvents gr5_art9 As System.Windows.Forms.Label
  Friend WithEvents gr5_art8 As System.Windows.Forms.Label
  Friend WithEvents gr5_art7 As System.Windows.Forms.Label
  Friend WithEvents gr5_art6 As System.Windows.Forms.Label
  Friend WithEvents gr5_art5 As System.Windows.Forms.Label
  Friend WithEvents gr5_art4 As System.Windows.Forms.Label
  Friend WithEvents gr5_art3 As System.Windows.Forms.Label
  Friend WithEvents gr5_art2 As System.Windows.Forms.Label
  Friend WithEvents gr5_art1 As System.Windows.Forms.Label
  Friend WithEvents gr5_desc As System.Windows.Forms.Label
  Friend WithEvents gr5_id_10 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_9 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_8 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_7 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_6 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_5 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr5_id_1 As System.Windows.Forms.Label
  Friend WithEvents gr5_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents gr5_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr5_precio_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' Panel7 and Panel9 are declared apart from the Panel1 to Panel6 and Panel8 fields above.
  ''' Together with Panel10, they make ten panel fields in all.
  ''' </summary>
  Friend WithEvents Panel7 As System.Windows.Forms.Panel
  Friend WithEvents Panel9 As System.Windows.Forms.Panel
  ''' <summary>
  ''' The gr6 group uses the same numbered art, id and precio scheme as gr5 and gr7.
  ''' </summary>
  Friend WithEvents gr6_art10 As System.Windows.Forms.Label
  Friend WithEvents gr6_art9 As System.Windows.Forms.Label
  Friend WithEvents gr6_art8 As System.Windows.Forms.Label
  Friend WithEvents gr6_art7 As System.Windows.Forms.Label
  Friend WithEvents gr6_art6 As System.Windows.Forms.Label
  Friend WithEvents gr6_art5 As System.Windows.Forms.Label
  Friend WithEvents gr6_art4 As System.Windows.Forms.Label
  Friend WithEvents gr6_art3 As System.Windows.Forms.Label
  Friend WithEvents gr6_art2 As System.Windows.Forms.Label
  Friend WithEvents gr6_art1 As System.Windows.Forms.Label
  Friend WithEvents gr6_desc As System.Windows.Forms.Label
  Friend WithEvents gr6_id_10 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_9 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_8 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_7 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_6 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_5 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_4 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_3 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_2 As System.Windows.Forms.Label
  Friend WithEvents gr6_id_1 As System.Windows.Forms.Label
  Friend WithEvents gr6_imagen As System.Windows.Forms.PictureBox
  Friend WithEvents gr6_precio_10 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_9 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_8 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_7 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_6 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_5 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_4 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_3 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_2 As System.Windows.Forms.Label
  Friend WithEvents gr6_precio_1 As System.Windows.Forms.Label
  ''' <summary>
  ''' These imp_sumar labels cover gr2 to gr8. Together with gr1_imp_sumar, they give one such label
  ''' per group prefix.
  ''' </summary>
  Friend WithEvents gr2_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr3_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr4_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr8_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr7_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr5_imp_sumar As System.Windows.Forms.Label
  Friend WithEvents gr6_imp_sumar As System.Windows.Forms.Label
  ''' <summary>
  ''' Timer2 to Timer5 each tick on their own Interval, independently of Timer1. Their Tick events
  ''' are all queued on the same UI thread, so their handlers run one at a time and never overlap.
  ''' </summary>
  Friend WithEvents Timer2 As System.Windows.Forms.Timer
  Friend WithEvents Timer3 As System.Windows.Forms.Timer
  Friend WithEvents Timer4 As System.Windows.Forms.Timer
  Friend WithEvents Timer5 As System.Windows.Forms.Timer
  Friend WithEvents Panel10 As System.Windows.Forms.Panel
  ''' <summary>
  ''' HORA_CRACK is a plain Label inside the form, unlike FECHA_HORA, which lives in the status
  ''' strip.
  ''' </summary>
  Friend WithEvents HORA_CRACK As System.Windows.Forms.Label

  ''' <summary>
  ''' Class-level Dim fields are Private to the class. Integer fields such as CUENTA start at 0 when
  ''' the form is created and keep their value between timer ticks and other events until code
  ''' resets them.
  ''' </summary>
  Dim CUENTA As Integer
  ''' <summary>
  ''' numero_imagen and numero_imagen_crack are separate counters, so advancing one leaves the other
  ''' unchanged. Both start at 0.
  ''' </summary>
  Dim numero_imagen As Integer
  Dim numero_imagen_crack As Integer
  ''' <summary>
  ''' revisando, la_revisando and DAT_CRACK_CARGADOS start as False and stay False until some member
  ''' of the class sets them. Any check on them before that sees False.
  ''' </summary>
  Dim revisando As Boolean
  Dim la_revisando As Boolean
  Dim DAT_CRACK_CARGADOS As Boolean
  ''' <summary>
  ''' seg_crack is an Integer and starts at 0.
  ''' </summary>
  Dim seg_crack As Integer
  ''' <summary>
  ''' These fields are Strings that start as Nothing. Text that is not a number makes conversions
  ''' such as CDbl throw InvalidCastException, so any arithmetic on them must convert them first and
  ''' handle that failure.
  ''' </summary>
  Dim id_Art As String
  Dim precio_min As String
  Dim precio_max As String
  Dim min_vend As String
  Dim max_vend As String
  Dim tiempo As String
  Dim cantidad_variacion As String
  Dim precio_Actual As String
  ''' <summary>
  ''' hora1 and hora2 start at DateTime.MinValue. Subtracting one DateTime from another yields a
  ''' TimeSpan; for example, 10:00:30 minus 10:00:00 gives a TimeSpan whose TotalSeconds is 30.
  ''' </summary>
  Dim hora1 As DateTime
  Dim hora2 As DateTime
End Class
