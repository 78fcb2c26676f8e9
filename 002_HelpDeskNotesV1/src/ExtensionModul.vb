Option Explicit On
Option Infer Off

Module ExtensionModul

    ''' <summary>
    ''' Raises Value to at least Min, so 3.MinimumInteger(5) gives 5 and 8.MinimumInteger(5) gives
    ''' 8. Value is passed ByRef but only read, so the caller's variable keeps its value.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MinimumInteger(ByRef Value As Integer, ByVal Min As Integer) As Integer
        If Value < Min Then
            Return Min
        Else
            Return Value
        End If
    End Function

    ''' <summary>
    ''' Caps Value at Max: 12.MaximumInteger(10) gives 10, while 7 stays 7. As in MinimumInteger,
    ''' the ByRef argument is only read.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MaximumInteger(ByRef Value As Integer, ByVal Max As Integer) As Integer
        If Value > Max Then
            Return Max
        Else
            Return Value
        End If
    End Function

    ''' <summary>
    ''' Clamps Value into Min..Max with both ends included: with Min 0 and Max 10, 12 gives 10, -3
    ''' gives 0 and 4 stays 4. If Min is greater than Max, a value below Min returns Min before Max
    ''' is ever tested.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function BetweenInteger(ByRef Value As Integer, ByRef Min As Integer, ByVal Max As Integer) As Integer
        If Value >= Min AndAlso Value <= Max Then
            Return Value
        ElseIf Value < Min Then
            Return Min
        ElseIf Value > Max Then
            Return Max
        End If
        Return 0
    End Function

    ''' <summary>
    ''' With Visual Basic's default overflow checking, these Integer conversions throw
    ''' OverflowException for a value outside the target range rather than wrapping. For example, -1
    ''' to UInteger, 300 to Byte or 40000 to Short all throw.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUInteger(ByVal Value As Integer) As UInteger
        Return CUInt(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDecimal(ByVal Value As Integer) As Decimal
        Return CDec(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDouble(ByVal Value As Integer) As Double
        Return CDbl(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSingle(ByVal Value As Integer) As Single
        ' Single keeps about seven significant digits, so large integers lose precision: 16777217
        ' becomes 16777216.
        Return CSng(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSByte(ByVal Value As Integer) As SByte
        Return CSByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToByte(ByVal Value As Integer) As Byte
        Return CByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToShort(ByVal Value As Integer) As Short
        Return CShort(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUShort(ByVal Value As Integer) As UShort
        Return CUShort(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToLong(ByVal Value As Integer) As Long
        Return CLng(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToULong(ByVal Value As Integer) As ULong
        Return CULng(Value)
    End Function

    ''' <summary>
    ''' The integer casts from Double round to the nearest whole number, with halves going to the
    ''' even neighbour, so 2.5 gives 2 and 3.5 gives 4. A rounded value outside the target range, or
    ''' NaN, throws OverflowException.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUInteger(ByVal Value As Double) As UInteger
        Return CUInt(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDecimal(ByVal Value As Double) As Decimal
        ' Decimal cannot hold NaN, infinities or magnitudes beyond about 7.9E28, so such doubles
        ' throw OverflowException here.
        Return CDec(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToInteger(ByVal Value As Double) As Integer
        Return CInt(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSingle(ByVal Value As Double) As Single
        Return CSng(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSByte(ByVal Value As Double) As SByte
        Return CSByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToByte(ByVal Value As Double) As Byte
        Return CByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToShort(ByVal Value As Double) As Short
        Return CShort(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUShort(ByVal Value As Double) As UShort
        Return CUShort(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToLong(ByVal Value As Double) As Long
        Return CLng(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToULong(ByVal Value As Double) As ULong
        Return CULng(Value)
    End Function

    ''' <summary>
    ''' Convert also rounds halves to even from Decimal: 2.5D gives 2 and 3.5D gives 4. It throws
    ''' OverflowException when the rounded value is out of range, such as -1D to UInt32.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUInteger(ByVal Value As Decimal) As UInteger
        Return Convert.ToUInt32(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDouble(ByVal Value As Decimal) As Double
        Return Convert.ToDouble(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToInteger(ByVal Value As Decimal) As Integer
        Return Convert.ToInt32(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSingle(ByVal Value As Decimal) As Single
        Return Convert.ToSingle(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSByte(ByVal Value As Decimal) As SByte
        Return Convert.ToSByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToByte(ByVal Value As Decimal) As Byte
        Return Convert.ToByte(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToShort(ByVal Value As Decimal) As Short
        Return Convert.ToInt16(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUShort(ByVal Value As Decimal) As UShort
        Return Convert.ToUInt16(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToLong(ByVal Value As Decimal) As Long
        Return Convert.ToInt64(Value)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToULong(ByVal Value As Decimal) As ULong
        Return Convert.ToUInt64(Value)
    End Function

    ''' <summary>
    ''' The string parsers read the current culture's number format and return a fixed value instead
    ''' of throwing when the text does not parse, Nothing included. The result alone does not show
    ''' whether parsing succeeded: " 12 " gives 12, but "1,200" and "abc" both give -1, the same as
    ''' the text "-1".
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToInteger(ByVal Value As String) As Integer
        Dim Result As Integer
        If Integer.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function


    ''' <summary>
    ''' The unsigned parsers fall back to 0, since -1 cannot be represented; "-5" fails to parse and
    ''' also gives 0.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUInteger(ByVal Value As String) As UInteger
        Dim Result As UInteger
        If UInteger.TryParse(Value, Result) = False Then
            Return 0
        End If
        Return Result
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDecimal(ByVal Value As String) As Decimal
        Dim Result As Decimal
        If Decimal.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function


    ''' <summary>
    ''' The decimal separator accepted here is the current culture's, so the same text can parse to
    ''' different numbers on machines with different regional settings.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDouble(ByVal Value As String) As Double
        Dim Result As Double
        If Double.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSingle(ByVal Value As String) As Single
        Dim Result As Single
        If Single.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSByte(ByVal Value As String) As SByte
        Dim Result As SByte
        If SByte.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToByte(ByVal Value As String) As Byte
        Dim Result As Byte
        If Byte.TryParse(Value, Result) = False Then
            Return 0
        End If
        Return Result
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToShort(ByVal Value As String) As Short
        Dim Result As Short
        If Short.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUShort(ByVal Value As String) As UShort
        Dim Result As UShort
        If UShort.TryParse(Value, Result) = False Then
            Return 0
        End If
        Return Result
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToLong(ByVal Value As String) As Long
        Dim Result As Long
        If Long.TryParse(Value, Result) = False Then
            Return -1
        End If
        Return Result
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToULong(ByVal Value As String) As ULong
        Dim Result As ULong
        If ULong.TryParse(Value, Result) = False Then
            Return 0
        End If
        Return Result
    End Function


    ''' <summary>
    ''' Char.TryParse succeeds only for a string of exactly one character, so "ab", an empty string
    ''' and Nothing all give a space.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToChar(ByVal Value As String) As Char
        Dim Result As Char
        If Char.TryParse(Value, Result) = False Then
            Return " "C
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Returns the last path segment, with or without its final extension. For
    ''' "C:\docs\report.v2.txt" it gives "report.v2.txt" with True. With False the name is split at
    ''' each dot and all parts but the last are joined again, giving "report.v2".
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function getFileName(ByVal Value As String, ByVal Extensions As Boolean) As String
        ' Paths from Mono's file dialogs are split at "/".
        Dim Fname As String = Value.Split("\"c, "/"c).Last
        Dim NameList As List(Of String) = New List(Of String)
        Select Case Extensions
            Case True
                Return Fname
            Case False
                For Each f As String In Fname.Split(".")
                    NameList.Add(f)
                Next
                ' A name without a dot has no extension to drop.
                If NameList.Count = 1 Then Return Fname
                ' Rebuilds the name from every part except the last, putting back the dots the
                ' split removed; TrimEnd then drops the one left after the final part.
                Fname = ""
                For i As Integer = 0 To NameList.Count - 2
                    Fname = Fname & NameList.Item(i) & "."
                Next
                Return Fname.TrimEnd(".")
        End Select
    End Function

    ''' <summary>
    ''' GetExtension keeps the leading dot, so "docs\b.txt" gives ".txt".
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function getFileExtension(ByVal Value As String) As String
        ' Empty when the file name has no dot; a dot in a folder name does not count.
        Return IO.Path.GetExtension(Value.getFileName(True))
    End Function

    ''' <summary>
    ''' Adds a new item and makes it current, as AddNew does in Windows Forms; Mono's AddNew leaves
    ''' the position where it was.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function AddNewCurrent(ByVal Source As BindingSource) As Object
        ' IndexOf finds the new item wherever the list placed it rather than assuming it is last.
        ' Setting Position then moves the bound controls onto it.
        Dim Item As Object = Source.AddNew()
        Source.Position = Source.IndexOf(Item)
        Return Item
    End Function

    ''' <summary>
    ''' Writes the values of the bound controls into the current item, then ends its edit, as
    ''' EndEdit does in Windows Forms; Mono's EndEdit leaves the controls' values out.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub EndEditPulled(ByVal Source As BindingSource)
        ' WriteValue pushes each bound control's current value into the data source. It has to run
        ' before EndEdit, or the commit would keep the item's old values.
        For Each Bound As Binding In Source.CurrencyManager.Bindings
            Bound.WriteValue()
        Next
        Source.EndEdit()
    End Sub

    ''' <summary>
    ''' Binds the list to the child rows, through the relation, of the parent's current row. Under
    ''' Mono a BindingSource loses a relation DataMember while its form initializes, and shows no
    ''' relations on a single DataRowView.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub BindChildRows(ByVal Source As BindingSource, ByVal Parent As BindingSource, ByVal Relation As String)
        ' The child view is tied to the parent's current row at the time of the call, so this must
        ' run again whenever the parent's position changes. If the parent has no current row,
        ' Current is Nothing and CreateChildView throws NullReferenceException; a current item
        ' that is not a DataRowView throws InvalidCastException.
        Source.DataSource = CType(Parent.Current, DataRowView).CreateChildView(Relation)
    End Sub

    ''' <summary>
    ''' Lets each control with a ContextMenuStrip show it on a right-click: Mono gives every TextBox a
    ''' built-in ContextMenu, which it shows instead.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub UseContextMenuStrips(ByVal Parent As Control)
        ' Walks the control tree depth-first, so controls nested in panels or group boxes are
        ' handled as well. Only Parent's descendants change, not Parent itself.
        For Each Child As Control In Parent.Controls
            If Child.ContextMenuStrip IsNot Nothing Then Child.ContextMenu = Nothing
            Child.UseContextMenuStrips()
        Next
    End Sub

    ''' <summary>
    ''' Selects the current item again whenever the list box is refilled from its list, as Windows Forms
    ''' does; Mono's list box keeps a selection then only when the list holds one item.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub KeepSelection(ByVal List As ListBox)
        ' The list box's DataSource and BindingContext must be set before this runs, because the
        ' handler attaches to the CurrencyManager for that source. Each call adds another handler,
        ' so it belongs in one place per list box.
        Dim Manager As CurrencyManager = CType(List.BindingContext(List.DataSource), CurrencyManager)
        AddHandler Manager.ItemChanged, Sub(sender As Object, e As ItemChangedEventArgs)
                                            ' ItemChanged with Index -1 signals that the whole
                                            ' list was reset, as on a refill; changes to single
                                            ' items leave the selection alone.
                                            If e.Index = -1 Then List.SelectedIndex = Manager.Position
                                        End Sub
    End Sub

End Module
