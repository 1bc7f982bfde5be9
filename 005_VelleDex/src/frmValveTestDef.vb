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
    ''' The typed dataset is created with the form; Load fills its ProfileValveTestDtl table.
    ''' </summary>
    Private dsSolvenex As New dsSolvenexEnvironmentTest
    ''' <summary>
    ''' The adapter is created with the form; Load sets its connection string before the first fill.
    ''' </summary>
    Private taProfileValveTest As New dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter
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
    ''' One flag per valve tab (0 to 9), indexed by the zero-based valve number; True means the
    ''' valve already has a stored row.
    ''' </summary>
    Private ValveRecs(9) As Boolean

End Class
