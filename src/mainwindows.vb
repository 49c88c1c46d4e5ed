' Declares the designer-managed part of the main form, its controls and a large set of public
' fields that other code can read and write. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form tears down its own resources. The fields are grouped by suffix: per-layer values use A to
' D, per-channel values use 1 to 4, and the splice fields use regions 1 to 4. There are also byte
' buffers for outgoing and incoming data, and a TCP socket that exists as soon as the form object
' does.
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mainwindows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as ClientSocket and the First_load flags run before this body, so
    ''' the socket already exists when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the container throws, so
        ' the form's own handle and child controls are still released.
        Try
            ' When disposing is False the call comes from finalization, and the managed container
            ' must not be touched; the container is also Nothing when the designer created no
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses bind to them, and assigning a new
    ''' instance moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' This holds no thread until other code assigns one; nothing here starts it.
    ''' </summary>
    Public ReceiveThread As System.Threading.Thread
    ''' <summary>
    ''' The socket is created for IPv4 TCP streams at construction but is not connected. Once
    ''' closed, a Socket object cannot be reopened, so reconnecting needs a new instance.
    ''' </summary>
    Public ClientSocket As System.Net.Sockets.Socket = New System.Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
    ''' <summary>
    ''' These four flags start True, one per layer A to D, while the other Booleans below start
    ''' False by default.
    ''' </summary>
    Public First_load_A As Boolean = True
    Public First_load_B As Boolean = True
    Public First_load_C As Boolean = True
    Public First_load_D As Boolean = True

    Public MachineAcked As Boolean
    Public PresetSuccess_Flag As Boolean
    Public RenameSrc_Flag As Byte

    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the Public fields around it.
    ''' </summary>
    Dim Msg_Num As Integer

    Public LayerA_CH As Byte
    Public LayerB_CH As Byte
    Public LayerC_CH As Byte
    Public LayerD_CH As Byte

    Public CH1_Src As Byte
    Public CH2_Src As Byte
    Public CH3_Src As Byte
    Public CH4_Src As Byte

    ''' <summary>
    ''' VB array bounds are upper bounds, so CH_PopMode(4) has five elements, indexed 0 to 4.
    ''' </summary>
    Public CH_PopMode(4) As Byte
    Public CH1_Pop As Boolean
    Public CH2_Pop As Boolean
    Public CH3_Pop As Boolean
    Public CH4_Pop As Boolean

    Public WindowsResize_A As Boolean
    Public WindowsResize_B As Boolean
    Public WindowsResize_C As Boolean
    Public WindowsResize_D As Boolean

    Public Splice_mode As Byte
    Public V_splice_num As Byte
    Public H_splice_num As Byte

    Public Windowset_Flag As Boolean
    Public MainWindow_WidthRatio As Double
    Public MainWindow_HeightRatio As Double

    Public Recdata_Completed As Boolean
    Public ReadBack_En As Boolean
    Public PresetNum_ReadBack As Byte   'store the value of preset readback
    Public Selected_Preset_Channel As Byte  'save the value of the selected preset channel
    Public Change_output_Channel As Byte    'save the value of the changed output channel
    Public Change_input_Source As Byte   ' save the value of the changed input source
    Public LayerIndex As Byte
    ''' <summary>
    ''' All four names share the trailing As Integer, so each of them is an Integer.
    ''' </summary>
    Public OutputHactive_A, OutputHactive_B, OutputHactive_C, OutputHactive_D As Integer
    Public OutputResolution As Byte
    Public Change_Black_state As Byte
    Public Change_Freeze_state_A As Byte
    Public Change_Freeze_state_B As Byte
    Public Change_Freeze_state_C As Byte
    Public Change_Freeze_state_D As Byte
    Public Change_Mirror_state_A As Boolean
    Public Change_Mirror_state_B As Boolean
    Public Change_Mirror_state_C As Boolean
    Public Change_Mirror_state_D As Boolean
    Public Change_ONOFF_state_A As Boolean
    Public Change_ONOFF_state_B As Boolean
    Public Change_ONOFF_state_C As Boolean
    Public Change_ONOFF_state_D As Boolean
    Public Change_Callsource_state As Byte
    Public Change_Preset1_state As Byte
    Public Change_Preset2_state As Byte
    Public Change_Preset3_state As Byte
    Public Change_Preset4_state As Byte
    Public Change_Preset5_state As Byte
    Public Change_Preset6_state As Byte
    Public Change_Preset7_state As Byte
    Public Change_Preset8_state As Byte
    Public Change_Preset9_state As Byte
    Public Change_Preset10_state As Byte
    ''' <summary>
    ''' With an upper bound of 1000, this buffer holds 1001 bytes, indexed 0 to 1000.
    ''' </summary>
    Public data_buf(1000) As Byte
    Public CalibrationValue As Integer
    Public Board_A As Byte
    Public Board_B As Byte
    Public Board_C As Byte
    Public Board_D As Byte
    Public Change_input_OLD_state As Byte
    Public Change_crop_OLD_state As Byte
    Public Change_cutandfade_OLD_state As Byte
    Public Change_pip_OLD_state As Byte
    Public Change_input_flashen As Byte
    Public Change_input_flashflg As Byte
    Public Recdata_correct As Boolean
    Public Recdata_count As Integer
    ''' <summary>
    ''' Recdata_buf also has 1001 slots. The count field above is an Integer, so it can hold indexes
    ''' past the Byte range of 255.
    ''' </summary>
    Public Recdata_buf(1000) As Byte
    ''' <summary>
    ''' Upper bound 256 gives 257 bytes, one more than a Byte index can address.
    ''' </summary>
    Public senddata(256) As Byte
    Public Brightness As Byte
    Public Outputvalue As Byte
    Public Outputvalue_old As Byte
    ''' <summary>
    ''' As with the line above, all four names here are declared Integer by the shared As clause.
    ''' </summary>
    Public OutputHactive, OutputVactive, OutputHstart, OutputVstart As Integer
    Public SoundInput As Byte
    Public SoundInput_old As Byte
    Public Device_Id As Byte
    Public PreSet_warning As Byte


    ''' <summary>
    ''' Each of the four splice regions gets a width, a height and a horizontal and vertical start,
    ''' followed by two overall totals; all of them start at zero.
    ''' </summary>
    Public splice_1_TRUEwidth As Integer
    Public splice_1_TRUEheight As Integer
    Public splice_1_TRUE_Hstart As Integer
    Public splice_1_TRUE_Vstart As Integer
    Public splice_2_TRUEwidth As Integer
    Public splice_2_TRUEheight As Integer
    Public splice_2_TRUE_Hstart As Integer
    Public splice_2_TRUE_Vstart As Integer
    Public splice_3_TRUEwidth As Integer
    Public splice_3_TRUEheight As Integer
    Public splice_3_TRUE_Hstart As Integer
    Public splice_3_TRUE_Vstart As Integer
    Public splice_4_TRUEwidth As Integer
    Public splice_4_TRUEheight As Integer
    Public splice_4_TRUE_Hstart As Integer
    Public splice_4_TRUE_Vstart As Integer
    Public splice_all_TRUE_Htotal As Integer
    Public splice_all_TRUE_Vtotal As Integer

    Public RectangleStart_X As Integer
    Public RectangleStart_Y As Integer
    Public RectangleEnd_X As Integer
    Public RectangleEnd_Y As Integer
    ''' <summary>
    ''' New Point() yields (0, 0), so all three points start at the origin.
    ''' </summary>
    Public old_point As Point = New Point()
    Public point2 As Point = New Point()
    Public point3 As Point = New Point()
    Public DrawRectangle_EN As Integer
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string, until something assigns it.
    ''' </summary>
    Public Language As String
    Public Auto_ReadBack As Boolean
    Public SDI_USB_SW As Boolean
    ''' <summary>
    ''' This field is also Private, because it is declared with Dim at class level.
    ''' </summary>
    Dim ActiveChannel As Byte
End Class
