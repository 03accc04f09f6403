' Wraps a Windows serial port handle opened through kernel32 calls. Connect opens the port by name
' and copies the driver's current DCB. It then overwrites the baud rate, data bits, parity and
' stop bits, and sets read timeouts so that reads return at once. The handle in hSerialPort is
' then shared by the send, read and close methods. Those methods lock on the instance, so their
' calls on one object run one at a time. Connect must succeed before the others are used, and
' Close marks the handle invalid afterwards.
Option Strict Off
Option Explicit On
Imports System.Runtime.CompilerServices

Public Class SerialPortComm
    'Data Structure
    Private Structure DCB
        Dim DCBlength As Integer
        Dim BaudRate As Integer
        Dim fBitFields As Integer
        Dim wReserved As Short
        Dim XonLim As Short
        Dim XoffLim As Short
        Dim ByteSize As Byte
        Dim Parity As Byte
        Dim StopBits As Byte
        Dim XonChar As Byte
        Dim XoffChar As Byte
        Dim ErrorChar As Byte
        Dim EofChar As Byte
        Dim EvtChar As Byte
        Dim wReserved1 As Short
    End Structure
    ''' <summary>
    ''' Matches the Win32 COMMTIMEOUTS layout, with all values in milliseconds.
    ''' </summary>
    Private Structure COMMTIMEOUTS
        Dim ReadIntervalTimeout As Integer
        Dim ReadTotalTimeoutMultiplier As Integer
        Dim ReadTotalTimeoutConstant As Integer
        Dim WriteTotalTimeoutMultiplier As Integer
        Dim WriteTotalTimeoutConstant As Integer
    End Structure

    ''' <summary>
    ''' These values go straight into DCB.Parity and DCB.StopBits, matching the Win32 codes.
    ''' </summary>
    Public Const NOPARITY As Integer = 0
    Public Const EVENPARITY As Integer = 2
    Public Const ODDPARITY As Integer = 1
    Public Const ONESTOPBIT As Integer = 0
    Public Const ONE5STOPBITS As Integer = 1
    Public Const TWOSTOPBITS As Integer = 2

    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000
    Private Const OPEN_EXISTING As Integer = 3

    Private Const FILE_ATTRIBUTE_NORMAL As Integer = 128

    ''' <summary>
    ''' Set by CreateFile; -1 means the port is not open.
    ''' </summary>
    Private hSerialPort As IntPtr
    ''' <summary>
    ''' Converts between strings and bytes in Send and Read, and one character may take more than
    ''' one byte.
    ''' </summary>
    Private oEnc As System.Text.Encoding = System.Text.Encoding.Default

    Private Declare Auto Function CreateFile Lib "kernel32.dll" Alias "CreateFile" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, _
        ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, _
        ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As IntPtr
    Private Declare Auto Function GetCommState Lib "kernel32.dll" Alias "GetCommState" (ByVal nCid As IntPtr, ByRef lpDCB As DCB) As Boolean
    Private Declare Auto Function SetCommState Lib "kernel32.dll" Alias "SetCommState" (ByVal nCid As IntPtr, ByRef lpDCB As DCB) As Boolean
    Private Declare Auto Function GetCommTimeouts Lib "kernel32.dll" Alias "GetCommTimeouts" (ByVal hFile As IntPtr, _
        ByRef lpCommTimeouts As COMMTIMEOUTS) As Boolean
    Private Declare Auto Function SetCommTimeouts Lib "kernel32.dll" Alias "SetCommTimeouts" (ByVal hFile As IntPtr, _
        ByRef lpCommTimeouts As COMMTIMEOUTS) As Boolean
    Private Declare Auto Function WriteFile Lib "kernel32.dll" Alias "WriteFile" (ByVal hFile As IntPtr, ByVal lpBuffer As Byte(), ByVal nNumberOfBytesToWrite As Integer, _
        ByRef lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As IntPtr) As Boolean
    Private Declare Auto Function ReadFile Lib "kernel32.dll" Alias "ReadFile" (ByVal hFile As IntPtr, ByVal lpBuffer As Byte(), ByVal nNumberOfBytesToRead As Integer, _
            ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As IntPtr) As Boolean

    Private Declare Auto Function CloseHandle Lib "kernel32.dll" Alias "CloseHandle" (ByVal hObject As IntPtr) As Boolean

    Private Declare Auto Function ClearCommError Lib "kernel32.dll" (ByVal hFile As Integer, ByVal lpErrors As Integer, ByVal l As Integer) As Integer

    ''' <summary>
    ''' The defaults are COM1 at 9600 baud, 8 data bits, no parity and one stop bit.
    ''' </summary>
    Public Function Connect() As Boolean
        Return Connect("COM1", 9600, 8, NOPARITY, ONESTOPBIT)
    End Function

    Public Function Connect(ByVal PortName As String) As Boolean
        Return Connect(PortName, 9600, 8, NOPARITY, ONESTOPBIT)
    End Function

    Public Function Connect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal ByteSize As Byte, ByVal Parity As Integer, ByVal StopBit As Integer) As Boolean
        ' Share mode 0 opens the port exclusively, so another open of the same port fails while
        ' this handle is held.
        hSerialPort = CreateFile(PortName, GENERIC_READ Or GENERIC_WRITE, _
         0, IntPtr.Zero, OPEN_EXISTING, FILE_ATTRIBUTE_NORMAL, IntPtr.Zero)

        Dim portDcb As DCB
        Dim ctm As COMMTIMEOUTS

        ' CreateFile signals failure with -1 (INVALID_HANDLE_VALUE) rather than zero.
        If hSerialPort.ToInt32 = -1 Then
            'can't open serial port
            Return False
        Else
            'Get serial port information
            If GetCommState(hSerialPort, portDcb) = False Then
                'failed!
                Return False
            Else
                ' Only these four fields change; flow control and the other settings stay as the
                ' driver had them.
                portDcb.BaudRate = BaudRate
                portDcb.ByteSize = ByteSize
                portDcb.Parity = CByte(Parity)
                portDcb.StopBits = CByte(StopBit)

                'Set serial port with desired baudrate and etc
                If SetCommState(hSerialPort, portDcb) = False Then
                    Return False
                Else
                    'Set COMMTIMEOUTS
                    'Get serial port timeouts
                    If GetCommTimeouts(hSerialPort, ctm) = False Then
                        'failed!
                        Return False
                    Else
                        ' An interval of -1 (all bits set) with zero total read timeouts makes
                        ' ReadFile return at once with whatever bytes are already buffered,
                        ' possibly none. Zero write timeouts mean that writes wait until finished.
                        ctm.ReadIntervalTimeout = -1
                        ctm.ReadTotalTimeoutConstant = 0
                        ctm.ReadTotalTimeoutMultiplier = 0
                        ctm.WriteTotalTimeoutConstant = 0
                        ctm.WriteTotalTimeoutMultiplier = 0
                        'Set serial port timeouts
                        If SetCommTimeouts(hSerialPort, ctm) = False Then
                            Return False
                        Else
                            Return True
                        End If
                    End If

                End If
            End If

        End If

    End Function

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Function Send(ByRef strSend As String) As Boolean
        ' The write is synchronous because no overlapped structure is passed. The result reflects
        ' only WriteFile's success, and the written count is not passed back to the caller.
        Dim bytBuffer() As Byte = oEnc.GetBytes(strSend)
        Dim lpNumberOfBytesWritten As Integer

        If WriteFile(hSerialPort, bytBuffer, bytBuffer.Length, lpNumberOfBytesWritten, IntPtr.Zero) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Function Send_I(ByRef bytSend As Byte) As Boolean
        ' SendBuffer(0) declares a one-element array, so exactly one byte is written.
        Dim SendBuffer(0) As Byte
        Dim lpNumberOfBytesWritten As Integer

        SendBuffer(0) = bytSend
        If WriteFile(hSerialPort, SendBuffer, SendBuffer.Length, lpNumberOfBytesWritten, IntPtr.Zero) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Function Read(ByRef str As String) As Boolean
        Dim nBytesToRead As Integer = 256
        Dim nNumberOfBytesRead As Integer
        ' lpBuf(256) has 257 elements, but at most 256 bytes are requested per call.
        Dim lpBuf(256) As Byte
        Dim bRes As Boolean

        ' Only the bytes read are decoded, so a read that finds nothing gives "".
        bRes = ReadFile(hSerialPort, lpBuf, nBytesToRead, nNumberOfBytesRead, IntPtr.Zero)
        If bRes = True Then
            str = oEnc.GetString(lpBuf, 0, nNumberOfBytesRead)
        Else
            str = ""
        End If

        Return bRes

    End Function

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Function Read_I(ByRef byt() As Byte) As Boolean
        Dim nBytesToRead As Integer = 256
        Dim nNumberOfBytesRead As Integer
        Dim lpBuf(256) As Byte
        Dim bRes As Boolean

        bRes = ReadFile(hSerialPort, lpBuf, nBytesToRead, nNumberOfBytesRead, IntPtr.Zero)
        If bRes = True Then
            ' Trims the buffer to the bytes actually read. With 5 bytes, ReDim to upper bound 4
            ' keeps elements 0 to 4; with none, upper bound -1 gives an empty array.
            ReDim Preserve lpBuf(nNumberOfBytesRead - 1)
            byt = lpBuf
        Else
            ' On failure the caller gets a one-element array holding 0, not an empty one.
            ReDim byt(0)
        End If
        Return bRes

    End Function

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Function Close() As Boolean
        ' Returns CloseHandle's result by assigning it to the function name.
        Close = CloseHandle(hSerialPort)
        ' A later send, read or close then fails instead of reaching a handle opened since.
        hSerialPort = New IntPtr(-1)
    End Function

End Class
