' Holds the main window's designer half together with a large block of public state: counters,
' scalars and mostly unsized arrays that any method of the form, or any code holding a reference
' to it, can read and replace. The arrays fall into three groups: the working set with no suffix,
' a set suffixed _base that mirrors most working arrays by name and type, and a set suffixed
' _game, several of them two-dimensional. Every unsized array must be given a size with ReDim
' before it is indexed. The constructor builds the controls, and Dispose releases the component
' container. Option Compare Text makes =, <, Like and InStr in this file compare strings without
' regard to case.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    'window's keys register 
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal VKEY As Integer) As Integer
    Public b_sp_kol1 As Integer, b_sp_kol2 As Integer, r_sp_1 As Integer, r_sp_2 As Integer, spawn_open As Integer  'переменные для счета количества открытых спавнов и групп
    ''' <summary>
    ''' Arrays declared without bounds start as Nothing. Indexing one, or calling UBound on it,
    ''' before its ReDim throws, so whatever fills these arrays has to run before anything that
    ''' reads them.
    ''' </summary>
    Public class_object() As Integer
    Public s As Integer
    ''' <summary>
    ''' Fields declared here keep their values between calls and are shared by every method of the
    ''' form. If a method called from inside a loop reuses the same counter field, it changes the
    ''' caller's loop position.
    ''' </summary>
    Public n0 As Integer, n As Integer, n1 As Integer, n2 As Integer, sk1 As Integer, k As Integer, r As Integer, r1 As Integer  'счетчики циклов
    'размерность текущего офсета
    Public Razm_ot_0 As Integer, Razm_ot_spawn As Integer, Razm_ot_2 As Integer, Razm_ot_game As Integer, Razm_f As Integer
    'адреса поисков
    Public Nomer_ot_0 As Integer, Nomer_ot_spawn As Integer, Nomer_ot_2 As Integer, Nomer_ot_game As Integer, Sm_adr As Integer
    Public iZ As Integer, i As Integer, j As Integer
    Public entity() As String, nazvanie_sekt() As String, script() As String, put_object() As String, put_quick_sav As String, put_xrSpawner As String, s_map As String
    ''' <summary>
    ''' Both flags start as False until code sets them.
    ''' </summary>
    Public quick_check As Boolean, file_check As Boolean
    Public koordin_x() As Single, koordin_z() As Single, koordin_y() As Single, napravlen_x() As Single, napravlen_z() As Single, napravlen_y() As Single
    ''' <summary>
    ''' In VB the As clause covers every name before it on the line, so both of these are Integer
    ''' arrays. A bound of 3 is the upper index, so each holds four elements, indexes 0 to 3.
    ''' </summary>
    Public nomer_razdela(3), dlina_razdela(3) As Integer, kol_blokow_spawn As Integer, pered_scriptom() As Integer
    ''' <summary>
    ''' A bound of 9 gives ten elements, 0 to 9, and a bound of 2 gives three. These arrays exist as
    ''' soon as the form is created, but a ReDim can still resize them.
    ''' </summary>
    Public op As Integer, telo_razdela_0(9) As Integer, telo_razdela_1(2) As Integer, razmer_bloka_spawn As Integer, nomer_versii As Integer
    Public nomer_bloka() As Integer, razmer_bloka() As Integer, razmer_bloka_2() As Integer, razmer_sekzii() As Integer, razdelitel_bloka_1_3() As Integer, razdelitel_bloka_1_4() As Integer, razdelitel_bloka_1_5() As Integer
    ''' <summary>
    ''' This line mixes widths. Long holds 64-bit values and Integer holds 32-bit values. Under the
    ''' default overflow checking, assigning a Long outside the Integer range to an Integer field
    ''' throws OverflowException.
    ''' </summary>
    Public razdelitel_bloka_1() As Long, razdelitel_bloka_1_2() As Long, razdelitel_razdela_spawn As Long, razdelitel_bloka_2() As Integer, razdelitel_bloka_3() As Integer, razmer_sekzii_1() As Integer, level_id_2() As Integer
    ''' <summary>
    ''' Short holds only -32768 to 32767, so a larger value assigned here throws OverflowException
    ''' under the default checks.
    ''' </summary>
    Public nomer_bloka_int16() As Short, razmer_sekzii_1_2() As Short, razdelitel_bloka_entity() As Short, razdelitel_koordinat As Short, razmer_sekcii_0() As Short, level_id() As Short, smesh_do_sekt_01() As Short
    Public sk0 As Short, sk2 As Short, sk3 As Short
    ''' <summary>
    ''' Byte fields accept only 0 to 255.
    ''' </summary>
    Public razdelitel_00 As Byte, razdelitel_01 As Byte, razdel_2() As Byte, razdel_game() As Byte
    ''' <summary>
    ''' Elements of Object arrays can hold a value of any type. Operations on them are resolved at
    ''' run time, so a wrong element type fails only when that code runs.
    ''' </summary>
    Public neizv_sect() As Object, telo_sekt_01() As Object, telo_sekt_01_01() As Object, telo_sekt_01_02() As Object, neizv_znach_1() As Object
    Public nomer_sekt_01() As Integer, razmer_sekt_01() As Integer, put_byte_end() As Integer, razmer_sekt_01_int16() As Short
    Public barrel_22_25 As Short
    ''' <summary>
    ''' The single As clause makes all eight fields Integer.
    ''' </summary>
    Public px, py, glX, glY, x_cl, y_cl, xt, yt As Integer
    Public shape_cub_x() As Single, shape_cub_y() As Single, shape_cub_z() As Single
    Public koord_level_to_x() As Single, koord_level_to_y() As Single, koord_level_to_z() As Single
    Public vector_level_to_x() As Single, vector_level_to_y() As Single, vector_level_to_z() As Single
    Public level_id_to_change() As Short, level_id_to_2() As Short, cub_sphere() As Byte, level_id_to_3() As Byte
    Public image As Bitmap
    ''' <summary>
    ''' StartX and StartY are both Long, and Moving starts as False.
    ''' </summary>
    Public StartX, StartY As Long, Moving As Boolean
    ' переменные баз
    Public kol_blokow_base As Integer, razmer_bloka_base() As Integer, razdelitel_bloka_2_base() As Integer, razmer_bloka_2_base() As Integer
    Public razdelitel_bloka_3_base() As Integer, razmer_sekzii_1_base() As Integer, razdelitel_bloka_1_3_base() As Integer, pered_scriptom_base() As Integer, class_object_base() As Integer
    Public razdelitel_bloka_1_5_base() As Integer, put_byte_end_base() As Integer, nomer_sekt_01_base() As Integer
    Public razmer_sekt_01_base() As Integer, nomer_bloka_base() As Integer, razmer_sekt_01_int16_base() As Short
    Public nazv_gruppi_base() As String, nazv_base() As String, entity_base() As String, nazvanie_sekt_base() As String
    Public script_base() As String, put_object_base() As String
    ''' <summary>
    ''' These are Public strings that stay Nothing until assigned. Code outside this form can set
    ''' them as well as read them.
    ''' </summary>
    Public group_form2 As String
    Public nazv_form2 As String
    Public razdelitel_bloka_1_base() As Long, razdelitel_bloka_1_2_base() As Long, razmer_sekzii_1_2_base() As Short, razdelitel_bloka_entity_base() As Short
    Public razdelitel_koordinat_base As Short, razmer_sekcii_0_base() As Short, level_id_base() As Short, smesh_do_sekt_01_base() As Short, nomer_bloka_int16_base() As Short
    Public razdelitel_00_base As Byte, razdelitel_01_base As Byte
    Public koordin_x_base() As Single, koordin_z_base() As Single, koordin_y_base() As Single, napravlen_x_base() As Single, napravlen_z_base() As Single, napravlen_y_base() As Single
    Public neizv_znach_1_base() As Object
    Public neizv_sect_base() As Object, telo_sekt_01_base() As Object, telo_sekt_01_01_base() As Object, telo_sekt_01_02_base() As Object
    'переменные активного xrs game
    Public nomer_sekcii_razdela_game(1), razmer_sekcii_razdela_game(1) As Integer, kol_blokow_game As Integer, kol_name_wp() As Integer, nomer_bloka_game() As Integer, razmer_bloka_game() As Integer
    ''' <summary>
    ''' The (,) arrays are rank two. A ReDim has to keep both dimensions, and ReDim Preserve can
    ''' only change the last one.
    ''' </summary>
    Public nomer_sekcii_bl_game(,) As Integer, razmer_sekcii_bl_game(,) As Integer, telo_sekcii_0_bl_game As Integer, nomer_sekcii_01_bl_game() As Integer, razmer_sekcii_01_bl_game() As Integer
    Public nomer_podsekc_bl_game() As Integer, razmer_podsekc_bl_game() As Integer, kol_bl_pods_01() As Integer, nomer_ps_ps_bl(,) As Integer, razmer_ps_ps_bl(,) As Integer
    Public telo_ps_ps_bl_0() As Integer, nomer_ps_ps_ps_bl(,) As Integer, razmer_ps_ps_ps_bl(,) As Integer, nomer_ps_01_ps(,) As Integer, razmer_ps_01_ps(,) As Integer
    Public telo_ps_01(,) As Integer, telo_ps_02(,) As Integer, id_ps(,) As Short
    Public koord_game_X(,) As Single, koord_game_Z(,) As Single, koord_game_Y(,) As Single
    Public name_game() As String, name_wp_name(,) As String
    Public telo_sekcii_2_bl_game() As Object

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them. Any code
    ''' added to the constructor that touches a control has to come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not on finalization, and components
        ' is Nothing when no non-visual components were added. This check covers both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form is disposed last, after the component container it owns has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses. Assigning a
    ''' different object to one of these fields moves those handlers to the new object. Friend
    ''' limits access to this assembly.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ФайлToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РеToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents open_all_spawn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПомощьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СправкаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОПрограммеToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents save_spawn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьКакToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDlgSpawn As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exit_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialogSpawn As System.Windows.Forms.SaveFileDialog
    Friend WithEvents add_to_Base As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents НастройкиToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents УдалитьОбъектИзБазыToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MAPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DoWork on a BackgroundWorker runs on a thread-pool thread. Code running there must not touch
    ''' the form's controls directly, and it shares the public fields above with the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox_Search_Game As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxWP As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxGame As System.Windows.Forms.ListBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ListBoxAdd As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxClass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxNomer_Object As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonNazv As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpc As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxNomer_Game As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxWP_X As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWP_Y As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxWP_Z As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
End Class
