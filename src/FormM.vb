' Holds the designer-managed part of the form: its constructor, its disposal, the controls it
' keeps as WithEvents fields, and a few fields for timing and mouse state. The constructor runs
' InitializeComponent before anything else. Disposal releases the component container before
' handing off to the base form.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Putting the base call in Finally means the form's own handles are still released even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone and only the base class cleans up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls, and assigning a new
    ''' control to one of these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents NUDWMLocY As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDWMLocX As System.Windows.Forms.NumericUpDown
    Friend WithEvents RBtnRenameNo As System.Windows.Forms.RadioButton
    Friend WithEvents PBxCropWindow As System.Windows.Forms.PictureBox
    Friend WithEvents NUDCropHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCropWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCropY As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDCropX As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChBxCropImage As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LBoxSelFiles As System.Windows.Forms.ListBox
    Friend WithEvents RBtnSFolder As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnSFiles As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSelFiles As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblMouseDown As System.Windows.Forms.Label
    Friend WithEvents LblMouseMove As System.Windows.Forms.Label
    Friend WithEvents LblPBxBotRight As System.Windows.Forms.Label
    Friend WithEvents LblPBxTopLeft As System.Windows.Forms.Label
    Friend WithEvents ChBxOutline As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelProVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents ChBxSubFolders As System.Windows.Forms.CheckBox
    Friend WithEvents ChBxCompress As System.Windows.Forms.CheckBox
    Friend WithEvents BtnErase As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes these fields Private, the same as the ones declared Private below.
    ''' </summary>
    Dim st As DateTime
    Dim elap As TimeSpan
    Dim tot As Integer

    Public StTime As DateTime
    Dim ElapsedSec As Integer
    Private LoadingComplete As Boolean
    Private FirstPicture As String
    Private ElapsedDura As String
    Private BalanceDura As String

    ''' <summary>
    ''' All three mouse fields share one Dim statement, so they are Private too and each keeps its
    ''' own type.
    ''' </summary>
    Dim MouseDownLoc As Point, MouseUpLoc As Point, Mousemoved As Boolean
    Dim MousemovedCount As Integer
End Class
