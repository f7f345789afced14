''' <summary>
''' Keeps bytes in one array and reads and writes them as a stream, over either a growable array it
''' owns or a fixed window of a caller's array. Every position is an absolute index into data:
''' offset marks the window start, index the cursor, upper the end of content and capacity the end
''' of usable space, while Length and Position are reported relative to offset. Writes past upper
''' extend the content and zero any gap, reallocating only when expandable. GetInnerBuffer and
''' GetExtent expose the array and its bounds for direct access without copying.
''' </summary>
Friend NotInheritable Class CompoundStream
    Inherits Stream

    Private data As Byte()
    ''' <summary>
    ''' offset, index, upper and capacity are absolute indexes into data, not counts from offset;
    ''' expandable permits reallocation, and isopen and disposed track disposal.
    ''' </summary>
    Private offset As Integer, capacity As Integer, index As Integer, upper As Integer, expandable As Boolean, writeable As Boolean, isopen As Boolean, disposed As Boolean

    Public Sub New()
        Me.New(0)
    End Sub

    ''' <summary>
    ''' Creates an empty owned stream: upper stays 0 and writes grow the array through
    ''' EnsureCapacity.
    ''' </summary>
    Public Sub New(capacity As Integer)
        If capacity < 0 Then Throw New ArgumentOutOfRangeException()

        Me.data = New Byte(capacity - 1) {}
        Me.capacity = capacity
        Me.writeable = True
        Me.expandable = True
        Me.offset = 0
        Me.isopen = True
    End Sub

    Public Sub New(buffer As Byte())
        Me.New(buffer, True)
    End Sub

    ''' <summary>
    ''' Wraps the whole caller array without copying; it is not expandable, so writes must stay
    ''' within buffer.Length.
    ''' </summary>
    Public Sub New(buffer As Byte(), writable As Boolean)
        If buffer Is Nothing Then Throw New ArgumentNullException()

        Me.data = buffer
        Me.capacity = buffer.Length
        Me.upper = Me.capacity
        Me.writeable = writable
        Me.offset = 0
        Me.isopen = True
    End Sub

    Public Sub New(buffer As Byte(), index As Integer, count As Integer)
        Me.New(buffer, index, count, True)
    End Sub

    ''' <summary>
    ''' Wraps buffer(index) through buffer(index+count-1); Position 0 maps to data(index) and
    ''' capacity is the absolute end index+count.
    ''' </summary>
    Public Sub New(buffer As Byte(), index As Integer, count As Integer, writable As Boolean)
        If buffer Is Nothing Then Throw New ArgumentNullException()
        If index < 0 Then Throw New ArgumentOutOfRangeException()
        If count < 0 Then Throw New ArgumentOutOfRangeException()
        If buffer.Length - index < count Then Throw New ArgumentException()

        Me.data = buffer
        Me.index = index
        Me.offset = index
        Me.capacity = index + count
        Me.upper = Me.capacity
        Me.writeable = writable
        Me.expandable = False
        Me.isopen = True
    End Sub

    ''' <summary>
    ''' CanRead and CanSeek follow the open state; CanWrite follows writeable, which Dispose clears.
    ''' </summary>
    Public Overrides ReadOnly Property CanRead As Boolean
        Get
            Return isopen
        End Get
    End Property

    Public Overrides ReadOnly Property CanSeek As Boolean
        Get
            Return isopen
        End Get
    End Property

    Public Overrides ReadOnly Property CanWrite As Boolean
        Get
            Return writeable
        End Get
    End Property

    ''' <summary>
    ''' A call with disposing False only sets the disposed flag, and that flag makes repeat calls do
    ''' nothing; the array stays referenced.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(disposing As Boolean)
        If disposed Then Exit Sub
        If disposing Then
            isopen = False
            writeable = False
            expandable = False
        End If

        disposed = True
    End Sub

    ''' <summary>
    ''' Returns True only when it reallocated, and the new array is zero-filled, which lets callers
    ''' skip clearing. Growth is to the largest of value, 256 and twice the capacity, e.g. capacity
    ''' 100 needing 150 grows to 200. A negative value comes from Integer overflow in the caller's
    ''' sum.
    ''' </summary>
    Private Function EnsureCapacity(value As Integer) As Boolean
        If value < 0 Then Throw New System.IO.IOException()
        If value <= capacity Then Return False

        Dim newCapacity As Integer = value
        If newCapacity < 256 Then newCapacity = 256
        If newCapacity < capacity*2 Then newCapacity = capacity*2
        SetCapacity(newCapacity)
        Return True
    End Function

    Public Overrides Sub Flush()
        ' NOP.
    End Sub

    ''' <summary>
    ''' Hands out the live array; bytes outside offset to upper are not content, so pair it with
    ''' GetExtent.
    ''' </summary>
    Friend Function [GetInnerBuffer]() As Byte()
        Return data
    End Function

    Friend Sub GetExtent(<System.Runtime.InteropServices.Out()> ByRef offset As Integer, <System.Runtime.InteropServices.Out()> ByRef upper As Integer)
        If Not isopen Then Throw New Exception()
        offset = Me.offset
        upper = Me.upper
    End Sub

    ''' <summary>
    ''' Returns the absolute cursor, unlike Position, which is relative to offset.
    ''' </summary>
    Friend Function InternalOffset() As Integer
        If Not isopen Then Throw New Exception()
        Return index
    End Function

    ''' <summary>
    ''' Advances by the smaller of value and the bytes left and never moves backwards: with upper 10
    ''' and index 7, Skip(5) moves 3 and returns 3, and a cursor already past the end skips 0.
    ''' </summary>
    Public Function Skip(value As Integer) As Integer
        If Not isopen Then Throw New Exception()
        Dim diff As Integer = upper - index
        If diff > value Then diff = value
        If diff < 0 Then diff = 0

        index += diff
        Return diff
    End Function

    Public Function GetCapacity() As Integer
        If Not isopen Then Throw New Exception()
        Return capacity - offset
    End Function

    Public Sub SetCapacity(value As Integer)
        If Not isopen Then Throw New Exception()

        ' A non-expandable stream throws only when the capacity would actually change, and
        ' shrinking below upper throws. Bytes 0 to upper are copied into the new array, and a
        ' value of 0 drops the array entirely.
        If value <> capacity Then
            If Not expandable Then Throw New Exception()
            If value < upper Then Throw New ArgumentOutOfRangeException()

            If value > 0 Then
                Dim newData As Byte() = New Byte(value - 1) {}
                If upper > 0 Then System.Buffer.BlockCopy(data, 0, newData, 0, upper)
                data = newData
            Else
                data = Nothing
            End If

            capacity = value
        End If
    End Sub

    Public Overrides ReadOnly Property Length As Long
        Get
            If Not isopen Then Throw New Exception()
            Return upper - offset
        End Get
    End Property

    Public Overrides Property Position As Long
        Get
            If Not isopen Then Throw New Exception()
            Return index - offset
        End Get
        Set(value As Long)
            ' Positions past the end are allowed; a later write fills the gap with zeros.
            If Not isopen Then Throw New Exception()
            If value < 0 Then Throw New ArgumentOutOfRangeException()
            If value > Int32.MaxValue Then Throw New ArgumentOutOfRangeException()

            index = offset + CInt(value)
        End Set
    End Property

    Public Overrides Function Read(buffer As Byte(), offset As Integer, count As Integer) As Integer
        If Not isopen Then Throw New Exception()
        If buffer Is Nothing Then Throw New ArgumentNullException()
        If offset < 0 Then Throw New ArgumentOutOfRangeException()
        If count < 0 Then Throw New ArgumentOutOfRangeException()
        If buffer.Length - offset < count Then Throw New ArgumentException()

        ' Copies the smaller of count and the bytes left; up to 8 bytes go through a loop instead
        ' of BlockCopy.
        Dim diff As Integer = upper - index
        If diff > count Then diff = count
        If diff <= 0 Then Return 0

        If diff <= 8 Then
            For i As Integer = diff - 1 To 0 Step -1
                buffer(offset + i) = data(index + i)
            Next i
        Else
            System.Buffer.BlockCopy(data, index, buffer, offset, diff)
        End If
        index += diff
        Return diff
    End Function

    Public Overrides Function ReadByte() As Integer
        If Not isopen Then Throw New Exception()
        If index >= upper Then Return -1
        Dim result As Integer = data(index)
        index += 1
        Return result
    End Function

    ''' <summary>
    ''' origin holds a SeekOrigin value as Integer. Each case refuses to move before offset with
    ''' IOException but allows moving past upper, and the value returned is the absolute index.
    ''' </summary>
    Public Overrides Function Seek(offset As Long, origin As Integer) As Long
        If Not isopen Then Throw New Exception()
        If offset > Int32.MaxValue Then Throw New ArgumentOutOfRangeException()

        Select Case origin
            Case System.IO.SeekOrigin.Begin
                If offset < 0 Then Throw New System.IO.IOException()
                index = Me.offset + CInt(offset)
            Case System.IO.SeekOrigin.Current
                If offset + index < Me.offset Then Throw New System.IO.IOException()
                index += CInt(offset)
            Case System.IO.SeekOrigin.[End]
                If upper + offset < Me.offset Then Throw New System.IO.IOException()
                index = upper + CInt(offset)
            Case Else
                Throw New ArgumentException()
        End Select
        Return index
    End Function

    Public Overrides Sub SetLength(value As Long)
        ' Checks writeable rather than isopen; Dispose clears writeable too.
        If Not writeable Then Throw New Exception()
        If value > Int32.MaxValue Then Throw New ArgumentOutOfRangeException()
        If value < 0 OrElse value > Int32.MaxValue - offset Then Throw New ArgumentOutOfRangeException()

        Dim newData As Integer = offset + CInt(value)
        ' When growth fits in the current array, the bytes between the old and new end are cleared
        ' so earlier content cannot reappear; a reallocated array is already zero.
        If Not EnsureCapacity(newData) AndAlso newData > upper Then Array.Clear(data, upper, newData - upper)
        upper = newData
        ' Shrinking pulls the cursor back to the new end, e.g. upper 10 and index 10 with
        ' SetLength(4) leave both at 4.
        If index > newData Then index = newData
    End Sub

    ''' <summary>
    ''' Copies only offset to upper, and does not check the open state.
    ''' </summary>
    Public Function [ToArray]() As Byte()
        Dim result As Byte() = New Byte(upper - 1 - offset) {}
        System.Buffer.BlockCopy(data, offset, result, 0, upper - offset)
        Return result
    End Function

    Public Overrides Sub Write(buffer As Byte(), offset As Integer, count As Integer)
        If Not isopen Then Throw New Exception()
        If Not writeable Then Throw New Exception()
        If buffer Is Nothing Then Throw New ArgumentNullException()
        If offset < 0 Then Throw New ArgumentOutOfRangeException()
        If count < 0 Then Throw New ArgumentOutOfRangeException()
        If buffer.Length - offset < count Then Throw New ArgumentException()
        Dim newData As Integer = index + count
        ' A negative sum means index + count overflowed Integer.
        If newData < 0 Then Throw New System.IO.IOException()

        If newData > upper Then
            ' fail marks a gap between upper and a cursor that was seeked past the end, and a
            ' reallocation makes clearing unnecessary. Example: upper 10, index 14, count 3,
            ' capacity 20 clears bytes 10 to 16, writes 14 to 16 and sets upper to 17.
            Dim fail As Boolean = index > upper
            If newData > capacity AndAlso EnsureCapacity(newData) Then fail = False
            If fail Then Array.Clear(data, upper, newData - upper)
            upper = newData
        End If

        If count <= 8 Then
            For i As Integer = count - 1 To 0 Step -1
                data(index + i) = buffer(offset + i)
            Next i
        Else
            System.Buffer.BlockCopy(buffer, offset, data, index, count)
        End If
        index = newData
    End Sub

    Public Overrides Sub WriteByte(value As Byte)
        If Not isopen Then Throw New Exception()
        If Not writeable Then Throw New Exception()
        ' Same gap handling as Write for a single byte; when newData equals capacity,
        ' EnsureCapacity reports no growth, so the gap is cleared in place.
        If index >= upper Then
            Dim newData As Integer = index + 1
            Dim fail As Boolean = index > upper
            If newData >= capacity AndAlso EnsureCapacity(newData) Then fail = False
            If fail Then Array.Clear(data, upper, index - upper)
            upper = newData
        End If
        data(index) = value
        index += 1
    End Sub

    Public Sub WriteTo(destination As System.IO.Stream)
        If Not isopen Then Throw New Exception()
        If destination Is Nothing Then Throw New ArgumentNullException()
        ' Writes only the content from offset to upper, whatever the Position.
        destination.Write(data, offset, upper - offset)
    End Sub

    Friend Function GetInt32() As Integer
        If Not isopen Then Throw New Exception()
        ' The cursor advances before the check, so when fewer than 4 bytes remain it is clamped to
        ' upper and the exception follows.
        index = index + 4
        Dim pos As Integer = index

        If pos > upper Then
            index = upper
            Throw New Exception()
        End If
        ' Bytes at pos-4, pos-3, pos-2 and pos-1 land in bits 0, 24, 8 and 16, so bytes 11 22 33
        ' 44 give &H22443311.
        Return CInt(data(pos - 4)) Or CInt(data(pos - 1)) << 16 Or CInt(data(pos - 3)) << 24 Or CInt(data(pos - 2)) << 8
    End Function
End Class
