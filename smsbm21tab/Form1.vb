' Main Windows Forms window state, split across partial class files. It holds a device object from
' Tallerix6lib and its settings, status, credit, user and input data, plus the SMS texts for each
' input event. It also keeps the alert and progress texts and one resource manager per language.
' Field initializers run first, then the constructor builds the controls.
Imports System.ComponentModel
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even when disposing the components container throws.
        Try
            ' The container is disposed only on an explicit Dispose, not from finalization; it
            ' stays Nothing when no component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler with a Handles clause for these labels attach automatically
    ''' whenever the field is assigned.
    ''' </summary>
    Friend WithEvents ToolSignal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolSIM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolBattery As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Toolcredit As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolAlert As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ' Tallerix Object
    Dim imei As String
    Dim ver As String
    ''' <summary>
    ''' This object is created by its field initializer, before the constructor body and before any
    ''' control exists. Because the field is WithEvents, its events can be handled with Handles
    ''' Tallerix.
    ''' </summary>
    Dim WithEvents Tallerix As New Tallerix6lib.Tallerix(-1)
    Dim AttachedState As Boolean
    ''' <summary>
    ''' The explicit False matches the default, since the other Boolean fields also start as False.
    ''' </summary>
    Dim SyncroFlag As Boolean = False
    Dim syncronized As Boolean
    Dim laststate As Boolean
    Dim FirstRead As Boolean

    'Tallerix variables
    Dim TallerixSet As Tallerix6lib.Tallerix.TallerixSettings
    Dim TallerixStatus As Tallerix6lib.Tallerix.DeviceStatus
    Dim Credit As Tallerix6lib.Tallerix.Credit
    Dim Ring_Users() As Tallerix6lib.Tallerix.Users
    Dim Main_Users() As String
    Dim Inputs As Tallerix6lib.Tallerix.Inputs
    'D* variables collect
    Dim SMS_in1open As String
    Dim SMS_in1close As String
    Dim SMS_in2open As String
    Dim SMS_in2close As String
    Dim SMS_pulse As String
    'alert strings
    Dim string1 As String = "Thermostat function: disabled because RING MODE is activated!"
    Dim string2 As String = "Thermostat function"
    Dim string3 As String = "SWITCH MODE: thermostat function will be disabled!"
    Dim string4 As String = "SWITCH MODE: thermostat function will be disabled!"
    Dim string5 As String = "PULSE MODE: thermostat function will be disabled!"
    Dim string6 As String = "For this function, temperature sensor must be enabled!"
    Dim string7 As String = "Info"
    Dim string8 As String = "Attention please:"
    Dim string9 As String = "No SIM card inserted!"
    Dim string10 As String = "waiting.."
    Dim string11 As String = "Writing to device..."
    Dim string12 As String = "Reading from device..."
    Dim string13 As String = "Error"
    Dim string14 As String = "Configuration saved!"

    Dim _tmode As Integer
    Dim _rmode As Integer

    'language
    Dim updated As Boolean
    ''' <summary>
    ''' Each manager looks up the resource set named after the assembly plus a language suffix; a
    ''' missing set only raises an error on the first lookup, not here.
    ''' </summary>
    Dim it As New ResourceManager(My.Application.Info.AssemblyName + ".it", System.Reflection.Assembly.GetExecutingAssembly)
    Dim En As New ResourceManager(My.Application.Info.AssemblyName + ".en", System.Reflection.Assembly.GetExecutingAssembly)
    Dim Fr As New ResourceManager(My.Application.Info.AssemblyName + ".fr", System.Reflection.Assembly.GetExecutingAssembly)
    Dim De As New ResourceManager(My.Application.Info.AssemblyName + ".de", System.Reflection.Assembly.GetExecutingAssembly)

    ''' <summary>
    ''' By the time InitializeComponent runs, the field initializers have already created the device
    ''' object and the resource managers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
