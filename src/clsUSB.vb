' Declares the managed entry points and structure layouts for two native libraries: de_la1.dll,
' which opens and configures a device, starts sampling and hands back sample buffers, and
' de_la_exp1.dll, which turns a raw sample buffer into per-channel display entries. LAexpdll
' reuses LAdll's LA_HWInfo and LA_Configuration in its signatures, so both libraries must agree on
' those two layouts. Buffers travel as IntPtr plus a length, so callers allocate and free the
' unmanaged memory themselves. Both classes define the same return codes with the same values, so
' either set can check any call.
Imports System.Runtime.InteropServices

#Region " LAdll "
Friend Class LAdll

    ''' <summary>
    ''' Zero means success and every listed error is negative, so a result below zero marks a
    ''' failure.
    ''' </summary>
    Friend Const LA_ERR_OK As Integer = 0
    Friend Const LA_ERR_NO_DEVICE_FOUND As Integer = -1
    Friend Const LA_ERR_NO_DEVICE_OPEN As Integer = -2
    Friend Const LA_ERR_SECOND_CALL As Integer = -3
    Friend Const LA_ERR_COMM_LOST As Integer = -4


    ''' <summary>
    ''' Sequential layout with Pack 1 leaves no padding: four UInt32 (16 bytes), the 32-element
    ''' array (128 bytes) and six UInt32 (24 bytes) give the 168 bytes the native side reads.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure LA_Configuration
        Public version As UInt32
        Public trigger_ignore As UInt32
        Public sample_clock As UInt32
        Public pretrigger As UInt32

        ''' <summary>
        ''' ByValArray embeds the values inline instead of passing a pointer, so triggArr must hold
        ''' exactly 32 elements or marshaling the structure fails.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> _
        Public triggArr() As UInt32         '32 Integers für den ganzen Trigger-Config Part

        Public trigger_Helper0 As UInt32
        Public trigger_Helper1 As UInt32
        Public trigger_Selection0 As UInt32
        Public trigger_Selection1 As UInt32
        Public trigger_Counter0 As UInt32
        Public sample_intern_extern As UInt32
    End Structure

    ''' <summary>
    ''' Five unpadded UInt32 fields make a 20-byte block.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure LA_HWInfo
        Public version As UInt32
        Public channel_max As UInt32
        Public samples_max As UInt32
        Public bytes_per_sample As UInt32
        Public adress_mask As UInt32
    End Structure

    ''' <summary>
    ''' A Declare without Ansi, Unicode or Auto uses Ansi marshaling, which decides how the String
    ''' parameters below are converted.
    ''' </summary>
    Friend Declare Function LA_GetDLLVersion Lib "de_la1.dll" () As UInt32
    Friend Declare Function LA_Init Lib "de_la1.dll" () As Integer
    Friend Declare Function LA_GetStatus Lib "de_la1.dll" (ByVal mode As UInt32) As Integer
    Friend Declare Function LA_Open Lib "de_la1.dll" (ByVal dev As UInt32) As Integer
    Friend Declare Function LA_Close Lib "de_la1.dll" () As Integer
    ''' <summary>
    ''' The native code writes into caller-owned memory of bufflen bytes, so that memory must stay
    ''' allocated until the call returns.
    ''' </summary>
    Friend Declare Function LA_TestHardware Lib "de_la1.dll" (ByVal mode As UInt32, ByVal lpszBuffer As IntPtr, ByVal bufflen As Integer) As Integer
    Friend Declare Function LA_GetLastErrorText Lib "de_la1.dll" () As UInt32
    Friend Declare Function LA_GetLastError Lib "de_la1.dll" () As UInt32
    Friend Declare Function LA_StartSampling Lib "de_la1.dll" () As Integer
    ''' <summary>
    ''' ByRef passes the structure's address, so the native side receives the whole 168-byte block
    ''' without a by-value copy.
    ''' </summary>
    Friend Declare Function LA_Configure Lib "de_la1.dll" (ByRef laconf As LA_Configuration) As Integer
    Friend Declare Function LA_ReadData Lib "de_la1.dll" (ByVal lpszBuffer As IntPtr, ByVal bufflen As Integer, ByVal tm As UInt32) As Integer
    Friend Declare Function LA_ShowInputs Lib "de_la1.dll" (ByVal lpszBuffer As IntPtr, ByVal bufflen As UInt32) As UInt32
    ''' <summary>
    ''' Passed by reference so the native code can fill the caller's structure.
    ''' </summary>
    Friend Declare Function LA_GetHWInfo Lib "de_la1.dll" (ByRef hwInfo As LA_HWInfo) As Integer
    Friend Declare Function LA_GetParams Lib "de_la1.dll" (ByVal param As UInt32, ByVal mode As UInt32, ByVal count As UInt32, ByVal lpszBuffer As IntPtr, ByVal text_length As UInt32) As Integer
    Friend Declare Function LA_GetHWList Lib "de_la1.dll" (ByVal todo As UInt32, ByVal lpszBuffer As IntPtr, ByVal bufflen As Integer) As UInt32
    ''' <summary>
    ''' The result points into native memory; managed code has to copy from it, for example with
    ''' Marshal, before using the data.
    ''' </summary>
    Friend Declare Function LA_GetScreenData Lib "de_la1.dll" (ByVal pos As UInt32, ByVal screen_size_x As UInt32, ByVal zoom_factor As Single) As IntPtr

    ''' <summary>
    ''' filename is converted to an ANSI string for the call, so characters outside the current code
    ''' page do not survive.
    ''' </summary>
    Friend Declare Function LA_SaveDataToDisk Lib "de_la1.dll" (ByVal filename As String, ByVal len As UInt32) As UInt32
    Friend Declare Function LA_LoadDataFromDisk Lib "de_la1.dll" (ByVal filename As String, ByVal len As UInt32) As UInt32
    Friend Declare Function LA_GetBufferAddress Lib "de_la1.dll" () As IntPtr
    Friend Declare Function LA_SetHWInfo Lib "de_la1.dll" (ByRef hwInfo As LA_HWInfo) As UInt32

End Class
#End Region

#Region " LAexpdll "
Friend Class LAexpdll

    Friend Const LA_ERR_OK As Integer = 0
    Friend Const LA_ERR_NO_DEVICE_FOUND As Integer = -1
    Friend Const LA_ERR_NO_DEVICE_OPEN As Integer = -2
    Friend Const LA_ERR_SECOND_CALL As Integer = -3
    Friend Const LA_ERR_COMM_LOST As Integer = -4


    ''' <summary>
    ''' Pack 1 places the four Byte fields in four consecutive bytes ahead of ipValue.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure LA_IPInfo 'only for display of LA_config-Content

        Public ipText As Byte       'Bit0 allways 1, Bit1=ignore, Bit2=Counter, Bit3=XOR, Bit4=Trigger active
        Public ipType As Byte       'source-code
        Public ipColor As Byte      '0..3 colorindex
        Public ipChannel As Byte    '0..7 channel for display 7=Timer
        Public ipValue As String    'display value
        Public nStart As UInt32     'time-index of first same value
        Public nLength As UInt32    'time-difference of current value

    End Structure

    '*****(for interpretation of raw-data into incremental display format)********
    '**********in most cases these information are collected automatically for each channel
    '**********and the interpretation is done automaticaly for the best available channel
    '**********you may have a look only on the data-functions

    Friend Declare Function LA_EXP_GetInterpreterNames Lib "de_la_exp1.dll" (ByVal toDo As UInt32, ByVal tBuff As IntPtr, ByVal buffLen As Integer) As UInt32       'get all interpreter-names
    Friend Declare Function LA_EXP_GetConfigurationInfo Lib "de_la_exp1.dll" (ByVal InterpreterNr As UInt32, ByVal toDo As UInt32, ByVal name As IntPtr, ByVal nameLen As Integer, ByVal auswahl As IntPtr, ByVal auswahlLen As Integer) As UInt32    'get configuration info for one interpreter
    'add next interpreter configuration
    Friend Declare Sub LA_EXP_startNew Lib "de_la_exp1.dll" ()
    Friend Declare Sub LA_EXP_setInterpreter Lib "de_la_exp1.dll" (ByVal channelNo As UInt32, ByVal interpreterIndex As UInt32, ByVal parCount As UInt32)
    Friend Declare Function LA_EXP_setConfiguration Lib "de_la_exp1.dll" (ByVal channelNo As UInt32, ByVal parNo As UInt32, ByVal channelIndex As UInt32, ByVal auswahlIndex As UInt32) As UInt32
    'system display format / all: 36MB_Format<->Incremental_Format
    Friend Declare Function la_exp_interprete_data Lib "de_la_exp1.dll" (ByVal hwInfo As LAdll.LA_HWInfo, ByVal laConf As LAdll.LA_Configuration, ByVal buffer As IntPtr, ByVal todo As UInt32) As UInt32
    Friend Declare Function la_exp_get_data Lib "de_la_exp1.dll" (ByVal todo As UInt32, ByVal ipDataLen As UInt32, ByVal ipData As IntPtr, ByVal tMin As UInt32, ByVal tMax As UInt32) As UInt32
    ''' <summary>
    ''' hwInfo goes by value again, while buffer and ipData are caller-allocated unmanaged blocks.
    ''' </summary>
    Friend Declare Function la_exp_get_multi_data Lib "de_la_exp1.dll" (ByVal hwInfo As LAdll.LA_HWInfo, ByVal buffer As IntPtr, ByVal todo As UInt32, ByVal chNo As Integer, ByVal tMin As UInt32, ByVal tMax As UInt32, ByVal multiStart As Integer, ByVal multiEnd As Integer, ByVal ipData As IntPtr) As UInt32

    ''' <summary>
    ''' Declared as IntPtr rather than String, so the marshaler neither converts nor frees the
    ''' returned native memory.
    ''' </summary>
    Friend Declare Function LA_EXP_GetDLLDate Lib "de_la_exp1.dll" () As IntPtr

End Class
#End Region
