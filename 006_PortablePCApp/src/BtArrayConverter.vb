''' <summary>
''' Reads and writes typed numeric values in a shared byte buffer, btArray, at a moving cursor,
''' ArrayIndex. Read picks the width from the runtime type of the value already held by its ByRef
''' argument. It gathers those bytes in the requested byte order through GetArrayBytes and decodes
''' them with BitConverter. Write and Append encode with BitConverter, reorder the bytes through
''' SwapBytes and copy them in. Each successful read or write advances ArrayIndex by the value's
''' width, so consecutive calls walk through a record field by field, and Seek repositions the
''' cursor. Append grows btArray before copying; Write and WriteBytes do not.
''' </summary>
Public Class BtArrayConverter
    ''' <summary>
    ''' Buffer that all reads and writes work on. It stays Nothing until assigned from outside or
    ''' until the first append creates it.
    ''' </summary>
    Public btArray() As Byte
    ''' <summary>
    ''' Cursor into btArray for the next read or write. Each typed access moves it forward by the
    ''' number of bytes consumed.
    ''' </summary>
    Public ArrayIndex As Integer = 0
    ''' <summary>
    ''' Set to 1 by the exception handlers in Read and Poke; nothing in this class clears it again.
    ''' </summary>
    Public btError As Integer
    Public Sub Seek(ByVal index As Integer)
        ArrayIndex = index
    End Sub
    ''' <summary>
    ''' Copies len bytes starting at index into a new array arranged so BitConverter sees them in
    ''' host order. LittleEndian keeps the order, BigEndian reverses it and ModbusEndian swaps each
    ''' byte pair. Source bytes 01 02 03 04 read as Integer on a little-endian host give 0x04030201
    ''' for LittleEndian, 0x01020304 for BigEndian and 0x03040102 for ModbusEndian (02 01 04 03).
    ''' </summary>
    Private Function GetArrayBytes(ByVal src() As Byte, ByVal index As Integer, _
      ByVal len As Integer, ByVal Endian As btConverter_Endianness) As Byte()
        Dim i As UInteger
        Dim ba(len - 1) As Byte
        Dim outBytes(len - 1) As Byte
        If Endian = btConverter_Endianness.LittleEndian Then
            For i = 0 To len - 1
                ba(i) = src(i + index)
            Next
        ElseIf Endian = btConverter_Endianness.BigEndian Then
            For i = 0 To len - 1
                ba(i) = src(len - 1 - i + index)
            Next
        ElseIf Endian = btConverter_Endianness.ModbusEndian Then
            ' Steps two bytes at a time, so len has to be even; Read only passes 2, 4 or 8.
            For i = 0 To len - 1 Step 2
                ba(i) = src(i + 1 + index)
                ba(i + 1) = src(i + 0 + index)
            Next
        End If
        Return ba
    End Function
    ''' <summary>
    ''' ModbusEndian swaps the bytes inside each 16-bit word, the layout that reads accept. Every
    ''' other endianness apart from LittleEndian is fully reversed here.
    ''' </summary>
    Private Function SwapBytes(ByVal src() As Byte, ByVal Endian As btConverter_Endianness) As Byte()
        Dim i As UInteger
        Dim retval() As Byte
        If src Is Nothing Then
            Return src
        ElseIf Not (src.Length = 1 Or src.Length = 2 Or src.Length = 4 Or src.Length = 8) Then
            Return src
        End If
        ReDim retval(src.Length - 1)
        If Endian = btConverter_Endianness.LittleEndian Then
            ' retval now refers to src itself instead of the array just allocated, so the caller
            ' gets its own array back.
            retval = src
        ElseIf Endian = btConverter_Endianness.ModbusEndian AndAlso src.Length > 1 Then
            For i = 0 To src.Length - 1 Step 2
                retval(i) = src(i + 1)
                retval(i + 1) = src(i)
            Next
        Else
            For i = 0 To src.Length - 1
                retval(i) = src(src.Length - 1 - i)
            Next
        End If

        Return retval
    End Function
    ''' <summary>
    ''' The caller must pass a variable already holding a value of the wanted type, e.g. a Short 0
    ''' to read two bytes. The decoded value replaces it and ArrayIndex moves by the width. A type
    ''' outside the listed ones leaves both dest and ArrayIndex unchanged.
    ''' </summary>
    Public Sub Read(ByRef dest As Object, Optional ByVal Endian As btConverter_Endianness = btConverter_Endianness.LittleEndian)
        Dim len As UShort
        Dim btTmp As Byte
        Dim ba(0) As Byte
        ' One-byte types ignore Endian because there is nothing to reorder.
        If TypeOf dest Is SByte Then
            len = 1
            btTmp = btArray(ArrayIndex)
            If btTmp < 128 Then
                dest = CType(btTmp, SByte)
            Else
                ' Rebuilds the two's-complement value from the low seven bits: &HFF gives 127 -
                ' 128 = -1, and &H80 gives 0 - 128 = -128.
                dest = CType((btTmp And &H7FS) - 128, SByte)
            End If
        ElseIf TypeOf dest Is Byte Then
            len = 1
            dest = btArray(ArrayIndex)
        ElseIf TypeOf dest Is Short Then
            len = 2
            ba = GetArrayBytes(btArray, ArrayIndex, 2, Endian)
            dest = System.BitConverter.ToInt16(ba, 0)
        ElseIf TypeOf dest Is UShort Then
            len = 2
            ba = GetArrayBytes(btArray, ArrayIndex, 2, Endian)
            dest = System.BitConverter.ToUInt16(ba, 0)
        ElseIf TypeOf dest Is Integer Then
            len = 4
            ba = GetArrayBytes(btArray, ArrayIndex, 4, Endian)
            dest = System.BitConverter.ToInt32(ba, 0)
        ElseIf TypeOf dest Is UInteger Then
            len = 4
            ba = GetArrayBytes(btArray, ArrayIndex, 4, Endian)
            dest = System.BitConverter.ToUInt32(ba, 0)
        ElseIf TypeOf dest Is Single Then
            len = 4
            ba = GetArrayBytes(btArray, ArrayIndex, 4, Endian)
            dest = System.BitConverter.ToSingle(ba, 0)
        ElseIf TypeOf dest Is Long Then
            len = 8
            ba = GetArrayBytes(btArray, ArrayIndex, 8, Endian)
            dest = System.BitConverter.ToInt64(ba, 0)
        ElseIf TypeOf dest Is ULong Then
            len = 8
            ba = GetArrayBytes(btArray, ArrayIndex, 8, Endian)
            dest = System.BitConverter.ToUInt64(ba, 0)
        ElseIf TypeOf dest Is Double Then
            len = 8
            ba = GetArrayBytes(btArray, ArrayIndex, 8, Endian)
            dest = System.BitConverter.ToDouble(ba, 0)
        End If
        ArrayIndex = ArrayIndex + len
        Try
            If Endian = btConverter_Endianness.LittleEndian Then
            Else
            End If
        Catch Ex As Exception
            btError = 1
        End Try
    End Sub
    ''' <summary>
    ''' Reads dest.Length consecutive 16-bit values, two bytes each. Each UShort element passes
    ''' through the Object parameter, selects the UShort branch and receives the decoded value back.
    ''' The array must be sized to the wanted count beforehand.
    ''' </summary>
    Public Sub ReadWaveString(ByRef dest() As UShort, Optional ByVal Endian As btConverter_Endianness = btConverter_Endianness.LittleEndian)
        Dim i As Integer
        For i = 0 To dest.Length - 1
            Me.Read(dest(i), Endian)
        Next
    End Sub
    ''' <summary>
    ''' Encodes src with BitConverter in host order and lets SwapBytes put it in the requested
    ''' order. It optionally grows btArray by the encoded length, then copies at ArrayIndex and
    ''' advances the cursor. An unsupported type returns before anything is written.
    ''' </summary>
    Private Sub Poke(ByVal src As Object, ByVal Endian As btConverter_Endianness, ByVal DoAppend As Boolean)
        Dim result(0) As Byte

        If TypeOf src Is SByte Then
            ReDim result(0)
            If (src >= 0) Then
                result(0) = CType(src, Byte)
            Else
                ' Inverse of the SByte decode in Read: -1 becomes 127 with the top bit set, giving
                ' &HFF.
                result(0) = (CType(src + 128, Byte) Or &H80)
            End If
        ElseIf TypeOf src Is Byte Then
            ReDim result(0)
            result(0) = CType(src, Byte)
        ElseIf TypeOf src Is Short Then
            ReDim result(1)
            result = System.BitConverter.GetBytes(CType(src, Short))
        ElseIf TypeOf src Is UShort Then
            ReDim result(1)
            result = System.BitConverter.GetBytes(CType(src, UShort))
        ElseIf TypeOf src Is Integer Then
            ReDim result(3)
            result = System.BitConverter.GetBytes(CType(src, Integer))
        ElseIf TypeOf src Is UInteger Then
            ReDim result(3)
            result = System.BitConverter.GetBytes(CType(src, UInteger))
        ElseIf TypeOf src Is Single Then
            ReDim result(3)
            result = System.BitConverter.GetBytes(CType(src, Single))
        ElseIf TypeOf src Is Long Then
            ReDim result(7)
            result = System.BitConverter.GetBytes(CType(src, Long))
        ElseIf TypeOf src Is ULong Then
            ReDim result(7)
            result = System.BitConverter.GetBytes(CType(src, ULong))
        ElseIf TypeOf src Is Double Then
            ReDim result(7)
            result = System.BitConverter.GetBytes(CType(src, Double))
        Else
            Exit Sub
        End If
        result = SwapBytes(result, Endian)
        If DoAppend = True Then
            ' The buffer grows at its end, but the copy still targets ArrayIndex. The value lands
            ' in the new space only when ArrayIndex equals the old length.
            AppendSafeResize(result.Length)
        End If
        ' Without growing, btArray must already hold ArrayIndex plus the encoded length, or
        ' Array.Copy throws here, outside the Try block.
        System.Array.Copy(result, 0, btArray, ArrayIndex, result.Length)
        ArrayIndex = ArrayIndex + result.Length
        Try
            If (Endian = btConverter_Endianness.LittleEndian) Then
            Else
            End If
        Catch Ex As Exception
            btError = 1
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Extends btArray by newsize zeroed bytes while keeping its contents, or creates it with
    ''' exactly newsize bytes if it is Nothing. For example, a 10-byte buffer that has an Integer
    ''' appended becomes 14 bytes.
    ''' </summary>
    Private Sub AppendSafeResize(ByVal newsize As UShort)
        If btArray Is Nothing Then
            ReDim btArray(newsize - 1)
        Else
            ReDim Preserve btArray(btArray.Length + (newsize) - 1)
        End If
    End Sub
    ''' <summary>
    ''' Overwrites bytes at the cursor in place; use Append when the buffer may be too short.
    ''' </summary>
    Public Sub Write(ByVal src As Object, Optional ByVal Endian As btConverter_Endianness = btConverter_Endianness.LittleEndian)
        Poke(src, Endian, DoAppend:=False)
    End Sub
    Public Sub Append(ByVal src As Object, Optional ByVal Endian As btConverter_Endianness = btConverter_Endianness.LittleEndian)
        Poke(src, Endian, DoAppend:=True)
    End Sub
    ''' <summary>
    ''' Writes each element as a 2-byte UShort, so an n-element array adds 2n bytes.
    ''' </summary>
    Public Sub AppendWaveString(ByVal src() As UShort, Optional ByVal Endian As btConverter_Endianness = btConverter_Endianness.LittleEndian)
        Dim i As Integer
        For i = 0 To src.Length - 1
            Me.Append(src(i), Endian)
        Next
    End Sub
    Public Overloads Sub WriteBytes(ByVal src() As Byte)
        ' ConstrainedCopy copies all the bytes or none. Like Write, it needs room already present
        ' in btArray, and raw bytes take no Endian reordering.
        System.Array.ConstrainedCopy(src, 0, btArray, ArrayIndex, 1 * src.Length)
        ArrayIndex = ArrayIndex + (1 * src.Length)
    End Sub
    Public Overloads Sub AppendBytes(ByVal src() As Byte)
        ' Grows by src.Length before copying at ArrayIndex, with the same end-of-buffer condition
        ' as Append.
        AppendSafeResize(1 * src.Length)
        System.Array.ConstrainedCopy(src, 0, btArray, ArrayIndex, 1 * src.Length)
        ArrayIndex = ArrayIndex + (1 * src.Length)
    End Sub

End Class
