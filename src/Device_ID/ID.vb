' Builds a hexadecimal device identifier from a block the kernel writes into a 256-byte buffer;
' the shared constructor sets the control code before ObtenerIDDispositivo issues the
' KernelIoControl call and decodes the reply.
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Device_ID
Public Class ID
    Private Declare Function KernelIoControl Lib "coredll.dll" (ByVal IoControlCode As Integer, ByVal InputBuffer _
            As IntPtr, ByVal InputBufferSize As Integer, ByVal OutputBuffer As Byte(), ByVal _
            OutputBufferSize As Integer, ByRef BytesReturned As Integer) As Boolean

    Private Shared FILE_DEVICE_HAL, FILE_ANY_ACCESS, METHOD_BUFFERED As Integer

    Private Shared IOCTL_HAL_GET_DEVICEID As Integer

    Shared Sub New()
        FILE_DEVICE_HAL = &H101
        FILE_ANY_ACCESS = 0
        METHOD_BUFFERED = 0
        ' &H101 << 16 is &H1010000 and 21 << 2 is &H54; the zero fields add nothing, giving
        ' &H1010054.
        IOCTL_HAL_GET_DEVICEID = (FILE_DEVICE_HAL << 16) Or (FILE_ANY_ACCESS << 14) Or (21 << 2) Or (METHOD_BUFFERED)
    End Sub 'New


    Public Shared Function ObtenerIDDispositivo() As String

        Dim dwOutBytes As Integer = 0

        Dim dwOutBuff As Byte() = New Byte(255) {}
        Dim dwOutBuffSize As Integer = dwOutBuff.Length

        dwOutBytes = 0

        Dim bRet As Boolean = KernelIoControl(IOCTL_HAL_GET_DEVICEID, IntPtr.Zero, 0, dwOutBuff, dwOutBuffSize, dwOutBytes)

        If Not bRet Then
            ' Failure yields Nothing, not an empty string.
            Return Nothing
        End If

        ' These integers are positions and a length inside dwOutBuff itself.
        Dim pDeviceId As Integer = BitConverter.ToInt32(dwOutBuff, 4)
        Dim dwPresetIDOffset As Integer = BitConverter.ToInt32(dwOutBuff, 12)
        Dim dwPresetIDSize As Integer = BitConverter.ToInt32(dwOutBuff, 16)

        Dim deviceID As New StringBuilder()

        ' Four, then two, two and two bytes from pDeviceId, padded to 8 or 4 hex digits, each
        ' followed by a dash.
        deviceID.Append(String.Format("{0:X8}-{1:X4}-{2:X4}-{3:X4}-", BitConverter.ToInt32(dwOutBuff, pDeviceId), BitConverter.ToInt16(dwOutBuff, pDeviceId + 4), BitConverter.ToInt16(dwOutBuff, pDeviceId + 6), BitConverter.ToInt16(dwOutBuff, pDeviceId + 8)))

        Dim i As Integer
        ' Each preset byte adds two hex digits; a size of 0 leaves the trailing dash.
        For i = dwPresetIDOffset To dwPresetIDOffset + (dwPresetIDSize - 1)
            deviceID.Append(String.Format("{0:X2}", dwOutBuff(i)))
        Next
        Return deviceID.ToString()
    End Function
End Class

End Namespace
