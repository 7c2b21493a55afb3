' Declares the controls of a Windows Forms window for batch picture conversion, as a
' designer-generated part of the class. It holds the fields for view type, resize type, output
' folder and filename, colour, brightness and quality settings, sample previews and converted and
' error result lists. The constructor builds those controls through InitializeComponent. Dispose
' frees the shared components container before handing off to the base form. The fields stay
' Nothing until InitializeComponent has run.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so any method in this class marked Handles on
    ''' one of them is wired to that control's events when the field is assigned.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numeric part of names such as cmb_3ResizeType, grpbx_4OutputOptions and tbpg_5Colour
    ''' groups controls by the same number; they are declared here as plain, independent fields.
    ''' </summary>
    Friend WithEvents cmb_3ResizeType As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_1ViewType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_1ViewType As System.Windows.Forms.Label
    Friend WithEvents lblBulkPicMe As System.Windows.Forms.Label
    Friend WithEvents lblBulkPicMe3 As System.Windows.Forms.Label
    Friend WithEvents lblBulkPicMe2 As System.Windows.Forms.Label
    Friend WithEvents btn_Preview As System.Windows.Forms.Button
    Friend WithEvents help1 As System.Windows.Forms.Label
    Friend WithEvents Help2 As System.Windows.Forms.Label
    Friend WithEvents help3 As System.Windows.Forms.Label
    Friend WithEvents grpbx_4OutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkbx_4KeepExistingFolder As System.Windows.Forms.CheckBox
    Friend WithEvents txt_4OutputFolder As System.Windows.Forms.TextBox
    Friend WithEvents btn_4Browse As System.Windows.Forms.Button
    Friend WithEvents txt_4OutputFilename As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4BulkPicMeOutputFolder As System.Windows.Forms.Label
    Friend WithEvents chkbx_4KeepExistingFilename As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkbx_transformation As System.Windows.Forms.CheckBox
    Friend WithEvents tbpg_5Colour As System.Windows.Forms.TabPage
    Friend WithEvents cmb3_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader10_Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10_OutputType As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' TrackBar_Brightness and TrackBar_CustomQuality hold integer positions that are limited to
    ''' each bar's own Minimum and Maximum.
    ''' </summary>
    Friend WithEvents TrackBar_Brightness As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_brightness As System.Windows.Forms.Label
    Friend WithEvents lbl_CustomBrightness As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_CustomSample As System.Windows.Forms.PictureBox
    Friend WithEvents lblcq As System.Windows.Forms.Label
    Friend WithEvents TrackBar_CustomQuality As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_Quality As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox_TempSample and PictureBox_TempSampleOriginal are declared as separate controls,
    ''' so each can show its own image at the same time.
    ''' </summary>
    Friend WithEvents PictureBox_TempSample As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_LoadSample As System.Windows.Forms.Button
    Friend WithEvents PictureBox_TempSampleOriginal As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The results tab control has tbpg6_Converted and tbpg6_Error as pages, and each page has its
    ''' own ListView with its own ColumnHeader fields.
    ''' </summary>
    Friend WithEvents tabcontrol_6Results As System.Windows.Forms.TabControl
    Friend WithEvents tbpg6_Converted As System.Windows.Forms.TabPage
    Friend WithEvents tbpg6_Error As System.Windows.Forms.TabPage
    Friend WithEvents lstvw6_Converted As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_Pause As System.Windows.Forms.Button
    Friend WithEvents btn_ViewConvertedFolder As System.Windows.Forms.Button
    Friend WithEvents btn_ViewConvertedImage As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_ClearResults As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstvw_6Errors As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt_CustomColour As System.Windows.Forms.TextBox
    Friend WithEvents btn_SaveTransformation As System.Windows.Forms.Button
    Friend WithEvents btn_OpenTransformation As System.Windows.Forms.Button
    Friend WithEvents chkbx_OpenCustomColour As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Constructing the form calls InitializeComponent first, so no code run later in the
    ''' constructor finds these fields still Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws, so
        ' the form's own handle and child controls are still released.
        Try
            ' The container is freed only on an explicit Dispose call (disposing True), and only
            ' if one was ever created; during finalization other managed objects may already be
            ' gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base Form does the matching level of
            ' cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
