' Holds the designer-side half of the main window. It is a Form subclass that keeps private
' working fields, declares the WithEvents controls the window uses, calls InitializeComponent from
' its constructor, and releases its component container when disposed. Because the class is
' Partial, its fields and controls are members of one Form1 type and are shared by every Partial
' Form1 block. The fields with initializers are already set before InitializeComponent runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim makes these fields Private. VB array bounds are upper indices, so msbA holds
    ''' 17 Int16 values at indices 0 to 16.
    ''' </summary>
    Dim msbA(16) As Int16
    Dim popup As Integer = 0
    Dim didread As Boolean = False
    Dim conflineRead As String
    Dim confline As String
    ''' <summary>
    ''' The bound 7 gives tempstr 8 Char slots, indices 0 to 7.
    ''' </summary>
    Dim tempstr(7) As Char
    ''' <summary>
    ''' The bound 30 gives v 31 Integer slots, indices 0 to 30, all starting at 0.
    ''' </summary>
    Dim v(30) As Integer
    Dim FWnumber As Integer
    Dim ENAnumber As Integer
    ''' <summary>
    ''' lastdist and lastalt have no initializer, so they start at 0, as do lastubat0 and lastubec0
    ''' below.
    ''' </summary>
    Dim lastdist As Integer
    Dim lastalt As Integer
    Dim lastSBreg As Boolean = False
    Dim lastubat0 As Integer
    Dim lastubec0 As Integer
    ''' <summary>
    ''' One Dim declares all five names as Integer, and each starts at 0.
    ''' </summary>
    Dim MD, MeW, MeH, MeX, MeY As Integer
    ''' <summary>
    ''' Sixteen flags, C0 through C15, each start False. The explicit = False matches the Boolean
    ''' default, so removing it changes nothing.
    ''' </summary>
    Dim C0 As Boolean = False
    Dim C1 As Boolean = False
    Dim C2 As Boolean = False
    Dim C3 As Boolean = False
    Dim C4 As Boolean = False
    Dim C5 As Boolean = False
    Dim C6 As Boolean = False
    Dim C7 As Boolean = False
    Dim C8 As Boolean = False
    Dim C9 As Boolean = False
    Dim C10 As Boolean = False
    Dim C11 As Boolean = False
    Dim C12 As Boolean = False
    Dim C13 As Boolean = False
    Dim C14 As Boolean = False
    Dim C15 As Boolean = False

    ''' <summary>
    ''' VB runs the field initializers above after the implicit base constructor and before this
    ''' body. So popup, didread and the C flags hold their starting values when InitializeComponent
    ''' is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the base
        ' form still releases its own resources.
        Try
            ' AndAlso skips the container when disposing is False or components is Nothing. This
            ' keeps the finalizer path away from other managed objects and avoids a null
            ' reference.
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
    ''' WithEvents lets methods attach to these controls' events with Handles clauses, and Friend
    ''' exposes them to code in the same assembly. Each field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Firmware As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents JLCversion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DST As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents after4 As System.Windows.Forms.Button
    Friend WithEvents TZselect As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Ubat00 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ubat0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Ubec00 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ubec0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Distance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Altitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents NMEAlog As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NMEAena As System.Windows.Forms.Button
    Friend WithEvents Loadx As System.Windows.Forms.Button
    Friend WithEvents Save As System.Windows.Forms.Button
    Friend WithEvents SBreg As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Reset As System.Windows.Forms.CheckBox
    Friend WithEvents NoLogging As System.Windows.Forms.Button
    ''' <summary>
    ''' ReadCFG and SaveCFG are an open and a save file dialog. Like the other controls, they are
    ''' only usable after they are assigned.
    ''' </summary>
    Friend WithEvents ReadCFG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveCFG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ClearAlarms As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These four ComboBox fields use the same Friend WithEvents declaration as the controls above,
    ''' so handlers can bind to their events by name.
    ''' </summary>
    Friend WithEvents S_LON As System.Windows.Forms.ComboBox
    Friend WithEvents S_LAT As System.Windows.Forms.ComboBox
    Friend WithEvents S_rTime As System.Windows.Forms.ComboBox
    Friend WithEvents S_Roll As System.Windows.Forms.ComboBox
End Class
