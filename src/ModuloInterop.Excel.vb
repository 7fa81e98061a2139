' Declares shared option types: enums for printer ports, message-box buttons and icons, label
' paper, images, rotation, font weight, text toggles and halftoning. It also declares an
' order-data structure, a callback delegate and a lookup-kind enum.
Imports Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Security.AccessControl
Public Enum PortType
    LPT1
    COM1
    COM2
    COM3
    COM4
    LPT2
    USB
End Enum

Public Enum ShowMsgButtons
    OkOnly
    ContinueCancel
    YesNo
    YesNoCancel
End Enum

Public Enum ShowMsgDefaultButton
    Button1
    Button2
    Button3
End Enum

Public Enum PaperMode
    GapLabel
    PlainPaperLabel
End Enum

Public Enum Image_Type
    BMP
    PCX
End Enum

Public Enum ShowMsgImage
    Info
    Alert
    Confirm
    Critical
    Security
    UnderConstruction
End Enum

''' <summary>
''' Each value equals its angle in degrees.
''' </summary>
Public Enum RotateMode
    Angle_0 = 0
    Angle_90 = 90
    Angle_180 = 180
    Angle_270 = 270
End Enum

Public Enum FontWeight
    FW_100_THIN = 100
    FW_200_EXTRALIGHT = 200
    FW_300_LIGHT = 300
    FW_400_NORMAL = 400
    FW_500_MEDIUM = 500
    FW_600_FW_SEMIBOLD = 600
    FW_700_BOLD = 700
    FW_800_EXTRABOLD = 800
    FW_900_HEAVY = 900
End Enum

''' <summary>
''' Implicit numbering gives S_OFF the value 0 and S_ON the value 1, as in the three toggle enums
''' below.
''' </summary>
Public Enum Italic_State
    S_OFF
    S_ON
End Enum

Public Enum Underline_State
    S_OFF
    S_ON
End Enum

Public Enum Inverse_State
    S_OFF
    S_ON
End Enum

Public Enum Strikeout_State
    S_OFF
    S_ON
End Enum

Public Enum HalftoneMode
    None
    ClusterDithering
    DispersedDithering
    DiffisionDithering
End Enum

''' <summary>
''' lat and lng hold the order's coordinates as numbers. The other fields are text.
''' </summary>
Public Structure Datos
    Public pedido As String, Direccion As String, telefono As String, sucursal As String, Salida As String, Entrega As String, lat As Double, lng As Double
End Structure

Friend Delegate Sub FunctionCall(param As Object)

''' <summary>
''' Numbering starts at 1, so the default value 0 matches no member.
''' </summary>
Public Enum TipoConsulta
    Sucursal = 1
    IDPedido = 2
    Telefono = 3
End Enum
