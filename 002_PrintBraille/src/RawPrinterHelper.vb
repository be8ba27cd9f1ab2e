''' <summary>
''' Sends text unchanged ("RAW") to a printer through the Windows spooler, so the embosser gets
''' the Braille ASCII as it is.
''' </summary>
Public Class RawPrinterHelper

    ''' <summary>
    ''' Sequential ANSI layout gives the DOC_INFO_1 shape that StartDocPrinterA reads at level 1,
    ''' with each string passed as a pointer to ANSI text.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Private Structure DOCINFOA
        <MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
        ''' <summary>
        ''' Left unset, so the job goes to the printer's port and not to a file.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPStr)> Public pDataType As String
    End Structure

    ''' <summary>
    ''' The ANSI entry points match the ANSI strings in DOCINFOA.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="OpenPrinterA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function OpenPrinter(ByVal szPrinter As String, ByRef hPrinter As IntPtr, ByVal pd As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="ClosePrinter", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="StartDocPrinterA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Integer, ByRef di As DOCINFOA) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="EndDocPrinter", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="StartPagePrinter", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="EndPagePrinter", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Sends dwCount bytes from pBytes; dwWritten receives how many the spooler accepted.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="WritePrinter", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, ByVal dwCount As Integer, ByRef dwWritten As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Writes the string as ANSI bytes in one document of one page; True when all went through.
    ''' </summary>
    Public Shared Function SendStringToPrinter(ByVal szPrinterName As String, ByVal szString As String) As Boolean
        Dim hPrinter As IntPtr
        ' The "RAW" data type has the spooler pass the bytes on without rendering them through the
        ' driver.
        Dim di As New DOCINFOA With {.pDocName = "Braille Document", .pDataType = "RAW"}
        Dim dwWritten As Integer = 0
        Dim bSuccess As Boolean = False
        ' Copies the string as ANSI bytes into unmanaged memory, which is freed after the printer
        ' calls whichever branch ran.
        Dim pBytes As IntPtr = Marshal.StringToCoTaskMemAnsi(szString)

        ' Each End or Close call runs only when its matching Open or Start succeeded, so the calls
        ' nest as Open, StartDoc, StartPage, Write, EndPage, EndDoc, Close.
        If OpenPrinter(szPrinterName, hPrinter, IntPtr.Zero) Then
            If StartDocPrinter(hPrinter, 1, di) Then
                If StartPagePrinter(hPrinter) Then
                    ' Only the write decides the result: a failed open or start leaves bSuccess
                    ' False, and the results of the End and Close calls are not checked.
                    bSuccess = WritePrinter(hPrinter, pBytes, szString.Length, dwWritten)
                    EndPagePrinter(hPrinter)
                End If
                EndDocPrinter(hPrinter)
            End If
            ClosePrinter(hPrinter)
        End If
        Marshal.FreeCoTaskMem(pBytes)
        Return bSuccess
    End Function
End Class
