Imports System.Data.SqlClient
Imports System.Drawing.Color

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmValveTestDef
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblControl09 As System.Windows.Forms.Label
    Friend WithEvents nudFeedBack10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFeedBack10 As System.Windows.Forms.Label
    Friend WithEvents nudControl10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblControl10 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component serves every control on the form, so each control's tip text is held
    ''' against this single instance.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents nudValveGroup01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup01 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup02 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup03 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup04 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup05 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup06 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup07 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup07 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup08 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup08 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup09 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup09 As System.Windows.Forms.Label
    Friend WithEvents nudValveGroup10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValveGroup10 As System.Windows.Forms.Label

    ''' <summary>
    ''' The typed dataset is declared but not created here, so it is Nothing until it is
    ''' instantiated. Any table reached through it before then fails.
    ''' </summary>
    Private dsSolvenex As dsSolvenexEnvironmentTest
    ''' <summary>
    ''' The adapter is declared here but not created, so it is Nothing until some code constructs
    ''' it, and any call made on it before then fails.
    ''' </summary>
    Private taProfileValveTest As dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter
    ''' <summary>
    ''' Only one detail row is referenced at a time, and the reference is Nothing until a row is
    ''' assigned to it.
    ''' </summary>
    Private rwProfileValveTestDtl As dsSolvenexEnvironmentTest.ProfileValveTestDtlRow
    ''' <summary>
    ''' This holds zero until it is assigned. Only ten valves have controls on this form, so any
    ''' count above ten has no page to show it on.
    ''' </summary>
    Private mValveCount As Integer
    ''' <summary>
    ''' This reads as zero until it is set, so a key that was never loaded looks the same as a
    ''' stored key of zero.
    ''' </summary>
    Private mProfileMstrKey As Integer
    ''' <summary>
    ''' This array is declared without a size and stays Nothing until it is dimensioned. Indexing it
    ''' before a ReDim throws a NullReferenceException; it does not return False.
    ''' </summary>
    Private ValveRecs() As Boolean

End Class
