' Declares the window's controls as WithEvents fields, along with a little state: the current
' file, two counters starting at zero, and the path to the help file. The constructor builds the
' controls by calling InitializeComponent. Dispose releases the designer's component container and
' then always hands off to the base form's disposal, even if that release throws.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Runtime.Versioning

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Photo_Caption
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets a Handles clause elsewhere in the partial class bind to that
    ''' control's events, and reassigning the field moves those bindings to the new control. Friend
    ''' scope lets other code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents Folder_name As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ImageNumber As System.Windows.Forms.TextBox
    Friend WithEvents listc As System.Windows.Forms.Label
    Friend WithEvents oflabel As System.Windows.Forms.Label
    Friend WithEvents ForwardBtn As System.Windows.Forms.Button
    Friend WithEvents HomeBtn As System.Windows.Forms.Button
    Friend WithEvents BackBtn As System.Windows.Forms.Button
    Friend WithEvents numID As System.Windows.Forms.TextBox
    Friend WithEvents imagew As System.Windows.Forms.Label
    Friend WithEvents imageh As System.Windows.Forms.Label
    Friend WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Captiontextlabel As System.Windows.Forms.Label
    Friend WithEvents Exif_List As System.Windows.Forms.ListBox
    Friend WithEvents Casebox As System.Windows.Forms.TextBox
    Friend WithEvents Meta_Image_description As System.Windows.Forms.TextBox
    Friend WithEvents Image_descriptionlabel As System.Windows.Forms.Label
    Friend WithEvents Meta_Software As System.Windows.Forms.TextBox
    Friend WithEvents Imgdesbtn As System.Windows.Forms.Button
    Friend WithEvents lslabel As System.Windows.Forms.Label
    Friend WithEvents lastsaved As System.Windows.Forms.TextBox
    Friend WithEvents UseImgDesc As System.Windows.Forms.CheckBox
    Friend WithEvents SaveImgDesc As System.Windows.Forms.CheckBox
    Friend WithEvents softwarelabel As System.Windows.Forms.Label
    Friend WithEvents Softwarereleaselabel As System.Windows.Forms.Label
    Friend WithEvents Meta_Software_Release As System.Windows.Forms.TextBox
    Friend WithEvents RegBtn As System.Windows.Forms.Button
    Friend WithEvents Unreg As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Open_imagebtn As System.Windows.Forms.Button
    Friend WithEvents JpgASSocProgram As System.Windows.Forms.TextBox
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveimdesonly As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Radiobottom As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTop As System.Windows.Forms.RadioButton
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Spacinglabel As System.Windows.Forms.Label
    Friend WithEvents attachbtn As System.Windows.Forms.Button
    Friend WithEvents TempSave As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Splchk As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This stays Nothing until some code assigns it, so any reader must allow for a null path.
    ''' </summary>
    Dim Current_File As String

    ''' <summary>
    ''' Both counters start at zero, and nothing in this file changes them.
    ''' </summary>
    Dim THUMBNAIL_ID As Integer = 0
    Dim behind As Integer = 0
    'Create a string variable for the path to the CHM file.
    Private strHelpPath As String = System.IO.Path.Combine(Application.StartupPath, "Photo Caption Creator.chm")

    ''' <summary>
    ''' InitializeComponent has to run before any control field is touched, because until then every
    ''' WithEvents field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form releases its window handle and child controls
        ' even when disposing the container fails.
        Try
            ' The container is only released on an explicit Dispose call, where disposing is True.
            ' On the finalizer path, disposing is False and other managed objects may already be
            ' finalized. The null check covers a form whose designer code never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
