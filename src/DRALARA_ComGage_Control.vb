' Declares entry points into a native library so Visual Basic code can call it directly. Each call
' passes a Short instance number, Inst; Control_Init is the only member that also takes a host
' string and a TCP number, and Control_DeInit takes just the Inst. Every Function returns a Short
' status code. Results come back through ByRef numeric variables or through StringBuilder buffers
' that the native code writes into.
Imports System.Text


''' <summary>
''' Every member here is a Declare into DRALARA_ComGage_Control. The DLL is only loaded on the first
''' call, so a missing or mismatched library raises an exception at that call rather than at
''' startup.
''' </summary>
Module DRALARA_ComGage_Control

#Region "Declaration"
    ' Base
    Public Declare Function Control_Init Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Host As String, ByVal TCP As Short) As Short
    ''' <summary>
    ''' Being a Sub, Control_DeInit hands back no status, so the caller cannot tell from this call
    ''' whether releasing the instance succeeded.
    ''' </summary>
    Public Declare Sub Control_DeInit Lib "DRALARA_ComGage_Control" (ByVal Inst As Short)
    ''' <summary>
    ''' A ByRef Double is marshalled as a pointer to an 8-byte float that the native code fills. The
    ''' variable must be declared Double to match.
    ''' </summary>
    Public Declare Function Control_GetActCharValue Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef value As Double) As Short
    ''' <summary>
    ''' Same shape as Control_GetActCharValue; only the entry point differs.
    ''' </summary>
    Public Declare Function Control_GetLastCharValue Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef value As Double) As Short
    ''' <summary>
    ''' The out-parameter must stay a 4-byte unsigned UInt32 to match the native signature. No
    ''' conversion to a .NET date happens here, so the caller must interpret the raw number.
    ''' </summary>
    Public Declare Function Control_GetLastCharDateTime Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef DateTime As UInt32) As Short
    ''' <summary>
    ''' Registers are addressed by RegNum rather than by characteristic. Reading writes through a
    ''' pointer, while Control_SetRegister passes the Double by value.
    ''' </summary>
    Public Declare Function Control_GetRegister Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal RegNum As Short, ByRef value As Double) As Short
    Public Declare Function Control_SetRegister Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal RegNum As Short, ByVal value As Double) As Short

    ' Register Names
    Public Declare Function Control_Get_RegisterName Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal RegNum As Short, ByVal Name As StringBuilder) As Short

    ' TestOrder
    Public Declare Function Control_ChangeTestOrder Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestOrder As String) As Short
    ''' <summary>
    ''' The native code writes into the StringBuilder's buffer, so the caller must give it enough
    ''' Capacity before the call. A Declare without a charset modifier marshals strings as ANSI.
    ''' </summary>
    Public Declare Function Control_Get_ActTestOrder Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestOrder As StringBuilder) As Short
    ''' <summary>
    ''' Uses the same preallocated StringBuilder buffer convention as Control_Get_ActTestOrder.
    ''' </summary>
    Public Declare Function Control_Get_ActTestScheme Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestScheme As StringBuilder) As Short
    ''' <summary>
    ''' Uses the same preallocated StringBuilder buffer convention as Control_Get_ActTestOrder.
    ''' </summary>
    Public Declare Function Control_Get_ActTestStep Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestStep As StringBuilder) As Short

    ' TestSchemes
    Public Declare Function Control_Get_TestOrderNames Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestOrder As StringBuilder) As Short
    ''' <summary>
    ''' TestOrder is an input-only String passed ByVal and marshalled as ANSI, so nothing is
    ''' returned through it.
    ''' </summary>
    Public Declare Function Control_Dublicate_TestOrder Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal TestOrder As String) As Short

    ' Characteristic definition
    Public Declare Function Control_Set_CharName Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal CharName As String) As Short
    ''' <summary>
    ''' This reads what Control_Set_CharName stores and needs a StringBuilder with enough Capacity
    ''' for the name.
    ''' </summary>
    Public Declare Function Control_Get_CharName Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal CharName As StringBuilder) As Short

    ' RI-Dataset
    Public Declare Function Control_Set_RIDataSet Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal RIDataSet As Short, ByVal Characteristic As Short, ByVal content As String) As Short
    ''' <summary>
    ''' The data set is selected by both RIDataSet and Characteristic. Reading fills the caller's
    ''' StringBuilder, whereas Control_Set_RIDataSet sends a plain String.
    ''' </summary>
    Public Declare Function Control_Read_RIDataSet Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal RIDataSet As Short, ByVal Characteristic As Short, ByVal content As StringBuilder) As Short

    ' Nominal
    Public Declare Function Control_Get_Nominal Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef nominal As Single) As Short
    ''' <summary>
    ''' Nominal values are 4-byte Single, not Double. A Double argument is narrowed before the call,
    ''' so 10.123456789 arrives as about 10.12346.
    ''' </summary>
    Public Declare Function Control_Set_Nominal Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal nominal As Single) As Short

    ' Toleranz USL
    Public Declare Function Control_Get_USL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef usl As Single) As Short
    ''' <summary>
    ''' The USL uses the same Single convention as the nominal, with a ByRef get and a ByVal set.
    ''' </summary>
    Public Declare Function Control_Set_USL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal usl As Single) As Short

    ' Toleranz UCL
    Public Declare Function Control_Get_UCL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef ucl As Single) As Short
    ''' <summary>
    ''' The UCL uses the same Single get/set pairing as the USL.
    ''' </summary>
    Public Declare Function Control_Set_UCL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal ucl As Single) As Short

    ' Toleranz LCL
    Public Declare Function Control_Get_LCL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef lcl As Single) As Short
    ''' <summary>
    ''' The LCL uses the same Single get/set pairing as the USL.
    ''' </summary>
    Public Declare Function Control_Set_LCL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal lcl As Single) As Short

    ' Toleranz LSL
    Public Declare Function Control_Get_LSL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef lsl As Single) As Short
    ''' <summary>
    ''' The LSL uses the same Single get/set pairing as the USL.
    ''' </summary>
    Public Declare Function Control_Set_LSL Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal lsl As Single) As Short

    ' Master 1
    Public Declare Function Control_Get_Master1 Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef master1 As Single) As Short
    ''' <summary>
    ''' Master1 is exchanged as Single, so it is limited to about seven significant digits.
    ''' </summary>
    Public Declare Function Control_Set_Master1 Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal master1 As Single) As Short

    ' Master 2
    Public Declare Function Control_Get_Master2 Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef master2 As Single) As Short
    ''' <summary>
    ''' Master2 follows the same Single convention as Master1.
    ''' </summary>
    Public Declare Function Control_Set_Master2 Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal master2 As Single) As Short

    ' Unit
    Public Declare Function Control_Get_CharUnit Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal Unit As StringBuilder) As Short
    ''' <summary>
    ''' The unit is sent as an ANSI String; its getter above needs a preallocated StringBuilder.
    ''' </summary>
    Public Declare Function Control_Set_CharUnit Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal Unit As String) As Short

    ' Resolution
    Public Declare Function Control_Get_Resolution Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByRef Resolu As Short) As Short
    ''' <summary>
    ''' Resolution is a 16-bit Short both ways. A value outside -32768 to 32767 raises an overflow
    ''' in VB before the call is made.
    ''' </summary>
    Public Declare Function Control_Set_Resolution Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal Resolu As Short) As Short


    ' Group Trigger Values
    Public Declare Function Control_Get_GTrigVal Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByRef Characteristic As Short, ByRef Value As Double) As Short

    ' Statistic
    Public Declare Function Control_Get_StatParam Lib "DRALARA_ComGage_Control" (ByVal Inst As Short, ByVal Characteristic As Short, ByVal Param As Short, ByRef Value As Double) As Short

#End Region

End Module
