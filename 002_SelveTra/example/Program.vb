''' <summary>
''' Prints the checksums of the frame given as the command-line argument, and the milliseconds
''' they took by Header.timeGetTime.
''' </summary>
Module Program
    Function Main(ByVal args As String()) As Integer
        If args.Length <> 1 Then
            Console.WriteLine("usage: mono SelveTraExample.exe <frame>")
            Return 1
        End If
        Dim frame As String = args(0)
        Dim start As Long = Header.timeGetTime()
        Dim crc As String = Mkchecksum5(frame)
        Console.WriteLine("Mkchecksum  (sum): " & Mkchecksum(frame))
        Console.WriteLine("Mkchecksum2 (XOR): " & Mkchecksum2(frame))
        Console.WriteLine("Mkchecksum3 (LRC over hex pairs): " & Mkchecksum3(frame))
        Console.WriteLine("Mkchecksum4 (CRC-16 over hex pairs): " & Mkchecksum4(frame))
        Console.WriteLine("Mkchecksum5 (CRC-16 over characters): " & Right$("0" & Hex$(AscW(crc(0))), 2) & " " & Right$("0" & Hex$(AscW(crc(1))), 2))
        Console.WriteLine("took " & (Header.timeGetTime() - start) & " ms")
        Return 0
    End Function
End Module
