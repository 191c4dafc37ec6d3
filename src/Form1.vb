' Declares the state of a Windows Forms window that exchanges reports with a USB HID device
' through the native AHid library, and no method bodies. Scalar fields hold the window's values,
' flags and positions. Constants give window-message and AHid values, and two groups of public
' fields keep per-device registration data. The DllImport and Declare signatures give the native
' entry points. The field types follow those signatures: for example, the IntPtr pipe fields have
' the type that AHid_Register writes back through its ByRef Intf argument.
Imports System
Imports System.Threading
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Devices
Imports System.IO.Ports
Imports ASCOM.DriverAccess
Imports ASCOM
Imports ASCOM.Utilities


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Device identification
    Private Const VendorID As Long = 1240
    ''' <summary>
    ''' These constants are Long, but AHid_Register takes UInt32 Vid and Pid. Passing them narrows
    ''' the value, which throws OverflowException for anything outside UInt32 range under the
    ''' default checked integer arithmetic. Both values shown fit.
    ''' </summary>
    Private Const ProductID As Long = 61378

    'Application variables
    Dim temp As Single
    Dim hum As Single
    Dim start_temp As Integer
    Dim volts As Single
    Dim curr1 As Single
    Dim curr2 As Single
    Dim curr3 As Single
    Dim curr4 As Single
    Dim dew1 As Single
    Dim dew2 As Single
    Dim dew3 As Single
    Dim usbcurr As Single
    Dim power1_state As Boolean
    Dim power2_state As Boolean
    Dim power3_state As Boolean
    Dim power4_state As Boolean
    Dim channel As Boolean
    Dim dew1_state As Boolean
    Dim dew2_state As Boolean
    Dim dew3_state As Boolean
    Dim hh1 As Integer
    Dim hh2 As Integer
    Dim hh3 As Integer
    Dim hh4 As Integer
    Dim mm1 As Integer
    Dim mm2 As Integer
    Dim mm3 As Integer
    Dim mm4 As Integer
    Dim steppos As Integer
    Dim dcpos As Integer
    Dim limw1 As Single
    Dim limw2 As Single
    Dim limw3 As Single
    Dim limw4 As Single
    Dim timer1_state As Boolean
    Dim timer2_state As Boolean
    Dim timer3_state As Boolean
    Dim timer4_state As Boolean
    Dim lim1_state As Boolean
    Dim lim2_state As Boolean
    Dim lim3_state As Boolean
    Dim lim4_state As Boolean
    Dim timer1_per As Integer
    Dim timer2_per As Integer
    Dim timer3_per As Integer
    Dim timer4_per As Integer
    Dim stepdelay As Integer
    Dim lim1_val As Single
    Dim lim2_val As Single
    Dim lim3_val As Single
    Dim lim4_val As Single
    ''' <summary>
    ''' Declared without As, so this field is typed Object. That compiles only under Option Strict
    ''' Off; uses of it are late-bound, and value types stored in it are boxed.
    ''' </summary>
    Dim focusmode
    Dim contstep As Boolean
    Dim firmwarerev As String


    Dim lastdir As Boolean
    Dim backsteps As Integer
    Dim oldpos As Integer

    'Ascom variables

#Region "Constants"
    ' Windows constants
    Private Const WM_CREATE As Integer = &H1
    ''' <summary>
    ''' Windows sends WM_DEVICECHANGE when devices arrive or leave. Its wParam and lParam line up
    ''' with the two UInteger arguments of AHid_Attached.
    ''' </summary>
    Private Const WM_DEVICECHANGE As Integer = &H219

    ' AHid constants
    Private Const AHID_DATARECEIVED As Integer = &H465

    ''' <summary>
    ''' These are values for the ReportType argument of AHid_Register. They are Integer constants,
    ''' so passing one to that Byte parameter narrows it.
    ''' </summary>
    Private Const AHID_REP_TYPE_INT_IN As Integer = &H0
    Private Const AHID_REP_TYPE_INT_OUT As Integer = &H1
    Private Const AHID_REP_TYPE_FEATURE As Integer = &H2

    ''' <summary>
    ''' Each AHid import returns Integer, the same type as these codes, so a call's result can be
    ''' compared to them directly. AHID_OK is zero and the other codes run from 1 to 8.
    ''' </summary>
    Private Const AHID_OK As Integer = &H0
    Private Const AHID_DEVICE_ATTACHED As Integer = &H1
    Private Const AHID_DEVICE_REMOVED As Integer = &H2
    Private Const AHID_NOT_LISTED As Integer = &H3
    Private Const AHID_IO_ERROR As Integer = &H4
    Private Const AHID_NOT_INITIALIZED As Integer = &H5
    Private Const AHID_LICENSE_ERROR As Integer = &H6
    Private Const AHID_OTHER_ERROR As Integer = &H7
    Private Const AHID_WRONG_PARAMETER As Integer = &H8


#End Region

#Region "Private variables"
    ' VID/PID devices
    Public _OBS_OUT_PIPE As System.IntPtr
    ''' <summary>
    ''' These fields describe the first registered device. The vid, pid, report size and report ID
    ''' fields have the same types as the matching AHid_Register parameters, and this group has the
    ''' write-side fields.
    ''' </summary>
    Public _vid1 As UInt32
    Public _pid1 As UInt32
    Public _repSize1 As Byte
    Public _repID1 As Byte
    Public _register1 As Int32
    Public _deregister1 As Int32
    Public _write1 As Int32
    Public _connected1 As Boolean
    Public _attached1 As Boolean
    Public _outputCount1 As Integer

    ' VID/PID devices
    Public _vid2 As UInt32
    ''' <summary>
    ''' This is the second device group, typed like the first but holding read and input-count
    ''' fields instead of write and output ones.
    ''' </summary>
    Public _pid2 As UInt32
    Public _repSize2 As Byte
    Public _repID2 As Byte
    Public _register2 As Integer
    Public _deregister2 As Integer
    Public _read2 As Integer
    Public _connected2 As Boolean
    Public _attached2 As Boolean
    Public _inputCount2 As Integer

    ' Output variables
    Public _OBS_IN_PIPE As System.IntPtr


#End Region


#Region "DLL imports"
    ' kernel32.dll needed to load its functions
    Private Declare Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal lpLibFileName As String) As Long

    ' AHid.dll imports
    <DllImport("AHid.dll", EntryPoint:="AHid_Init", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Init(ByVal Wnd As IntPtr, ByVal Parm1 As Byte()) As Integer
    End Function
    ''' <summary>
    ''' Intf is ByRef, so the library stores the new interface handle directly into the caller's
    ''' IntPtr variable. Vid, Pid, Mi and the three report bytes identify what that handle refers
    ''' to.
    ''' </summary>
    <DllImport("AHid.dll", EntryPoint:="AHid_Register", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Register(ByRef Intf As IntPtr, ByVal Vid As UInt32, ByVal Pid As UInt32, _
                                         ByVal Mi As Integer, ByVal ReportID As Byte, ByVal ReportSize As Byte, _
                                         ByVal ReportType As Byte) As Integer
    End Function
    <DllImport("AHid.dll", EntryPoint:="AHid_Deregister", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Deregister(ByVal Intf As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' Buffer is marshalled as a pointer to the array's first element, so BytesToWrite must not
    ''' exceed the array length. BytesWritten returns the count actually written.
    ''' </summary>
    <DllImport("AHid.dll", EntryPoint:="AHid_Write", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Write(ByVal Intf As IntPtr, ByVal Buffer As Byte(), ByVal BytesToWrite As UInt32, _
                                      ByRef BytesWritten As UInt32) As Integer
    End Function
    ''' <summary>
    ''' This mirrors AHid_Write: the buffer must hold at least BytesToRead bytes, and BytesRead
    ''' returns how many were filled.
    ''' </summary>
    <DllImport("AHid.dll", EntryPoint:="AHid_Read", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Read(ByVal Intf As IntPtr, ByVal Buffer As Byte(), ByVal BytesToRead As UInt32, _
                                     ByRef BytesRead As UInt32) As Integer
    End Function
    <DllImport("AHid.dll", EntryPoint:="AHid_Request", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Request(ByVal Intf As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' This takes the raw wParam and lParam of a window message together with an interface handle.
    ''' </summary>
    <DllImport("AHid.dll", EntryPoint:="AHid_Attached", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Attached(ByVal Intf As IntPtr, ByVal Wparam As UInteger, ByVal Lparam As UInteger) As Integer
    End Function
    <DllImport("AHid.dll", EntryPoint:="AHid_Find", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Find(ByVal Intf As IntPtr) As Integer
    End Function
    <DllImport("AHid.dll", EntryPoint:="AHid_Info", CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function AHid_Info() As Integer
    End Function
#End Region
    Public RespCode As Byte

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnFil7 As NSButton
    Friend WithEvents txtFil7 As NSTextBox
    Friend WithEvents txtDP7 As NSTextBox
    Friend WithEvents btnMySet As NSButton
    Friend WithEvents lblTempRaw As Label
    Friend WithEvents lblNumTimeout As Label
    Friend WithEvents lblTimeoutSrc As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents lblSlope As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents lblUnit As Label
    Friend WithEvents lblMode As Label
    Friend WithEvents lblContStep As Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so its
    ''' handler can touch controls directly, but a slow handler freezes the window.
    ''' </summary>
    Friend WithEvents tmr_cont As System.Windows.Forms.Timer
    Friend WithEvents txtSpeed As NSTextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtBack As NSTextBox
    Friend WithEvents trkDCSpeed As NSTrackBar
    Friend WithEvents NsGroupBox4 As NSGroupBox
    Friend WithEvents btn_ascom_reset As NSButton
    Friend WithEvents Label40 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label6 As Label
    ''' <summary>
    ''' PowerPacks OvalShape items are drawn and hit-tested through a ShapeContainer rather than
    ''' directly by the form.
    ''' </summary>
    Friend WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ovl_ascom_switch As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ovl_asc_stepper As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents tmr_ascom_focus As System.Windows.Forms.Timer
    Friend WithEvents tmr_ascom_switch As System.Windows.Forms.Timer
    Friend WithEvents btn_dew2_100 As NSButton
    Friend WithEvents btn_dew2_75 As NSButton
    Friend WithEvents btn_dew2_50 As NSButton
    Friend WithEvents btn_dew2_25 As NSButton
    Friend WithEvents btn_d2_0 As NSButton
    Friend WithEvents btn_dew3_100 As NSButton
    Friend WithEvents btn_dew3_75 As NSButton
    Friend WithEvents btn_dew3_50 As NSButton
    Friend WithEvents btn_dew3_25 As NSButton
    Friend WithEvents btn_d3_0 As NSButton
    Friend WithEvents NsGroupBox7 As NSGroupBox
    Friend WithEvents swi_AOT As NSOnOffBox
End Class
