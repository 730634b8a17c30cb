Option Strict On
Option Explicit On
Imports System.Drawing.Design
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Namespace ZallaLor.ValraVo

Namespace MyCollections
    ''' <summary>
    ''' Collection that adds in-place sorting, lookup by key and cloning of its items. It has only
    ''' the parameterless constructor, so its Items are always the List(Of T) created by the base
    ''' class.
    ''' </summary>
    Public Class TCollection(Of TGenericType)
        Inherits System.Collections.ObjectModel.Collection(Of TGenericType)
        Implements ICloneable

        Overloads ReadOnly Property Item(ByVal key As String) As TGenericType
            Get
                Dim objItem As TGenericType
                Dim strPropertyName As String

                ' Nothing and an empty string compare equal in Visual Basic, so either key skips
                ' the search and returns Nothing.
                If key <> vbNullString Then
                    strPropertyName = String.Empty

                    For Each objItem In Me
                        ' Items with no public instance member named Key are passed over rather
                        ' than causing an error. A Nothing item throws here.
                        Dim objMemberInfo() As MemberInfo = objItem.GetType.GetMember("Key", BindingFlags.Public Or BindingFlags.Instance)
                        If objMemberInfo.Length > 0 Then
                            strPropertyName = objMemberInfo(0).ToString
                            If strPropertyName = key Then Return objItem
                        End If
                    Next
                End If

                ' No match returns Nothing, which for a value type is that type's default value.
                Return Nothing
            End Get
        End Property

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1702:CompoundWordsShouldBeCasedCorrectly", MessageId:="Member", Justification:="Unknown")> Public Sub Sort()
            ' Uses the default comparer, so the items must implement IComparable(Of T) or
            ' IComparable, or List.Sort throws InvalidOperationException.
            DirectCast(Items, System.Collections.Generic.List(Of TGenericType)).Sort()
        End Sub

        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1702:CompoundWordsShouldBeCasedCorrectly", MessageId:="Member", Justification:="Unknown")> Public Sub Sort(ByVal comparer As Generic.IComparer(Of TGenericType))
            DirectCast(Items, System.Collections.Generic.List(Of TGenericType)).Sort(comparer)
        End Sub

        ''' <summary>
        ''' index and count must describe a range inside the collection; index 2 with count 3 needs
        ''' at least 5 items, otherwise the list throws.
        ''' </summary>
        Public Sub Sort(ByVal index As Integer, ByVal count As Integer, ByVal comparer As Generic.IComparer(Of TGenericType))
            DirectCast(Items, System.Collections.Generic.List(Of TGenericType)).Sort(index, count, comparer)
        End Sub

        Public Sub Sort(ByVal comparison As System.Comparison(Of TGenericType))
            DirectCast(Items, System.Collections.Generic.List(Of TGenericType)).Sort(comparison)
        End Sub

        ''' <summary>
        ''' Appends clones after the existing items. Items that do not implement ICloneable are
        ''' skipped without notice, and each Clone must return a TGenericType or the cast throws.
        ''' </summary>
        Public Sub AddClone(ByVal collectionToClone As TCollection(Of TGenericType))
            Dim objICloneableInterface As Type
            Dim objCurrent As TGenericType

            For Each objCurrent In collectionToClone
                ' The interface is found by name, ignoring case.
                objICloneableInterface = objCurrent.GetType.GetInterface("ICloneable", True)
                If Not objICloneableInterface Is Nothing Then
                    Dim i As ICloneable
                    i = CType(objCurrent, ICloneable)
                    Me.Add(CType(i.Clone, TGenericType))
                End If
            Next
        End Sub

        ''' <summary>
        ''' The copy holds only clones of cloneable items, so its Count can be smaller than this
        ''' one's. How deep each copy goes depends on the item's own Clone.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim objNewCollection As New TCollection(Of TGenericType)
            Dim objICloneableInterface As Type
            Dim objCurrent As TGenericType

            For Each objCurrent In Me
                objICloneableInterface = objCurrent.GetType.GetInterface("ICloneable", True)
                If Not objICloneableInterface Is Nothing Then
                    Dim i As ICloneable
                    i = CType(objCurrent, ICloneable)
                    objNewCollection.Add(CType(i.Clone, TGenericType))
                End If
            Next

            Return objNewCollection
        End Function
    End Class
End Namespace

Module Utilities
    ''' <summary>
    ''' Ticks is a Long; taking it modulo Integer.MaxValue keeps the seed within Integer range so
    ''' CInt cannot overflow. Both RandomizeObjects overloads draw from this one generator.
    ''' </summary>
    Private myRandomizer As New Random(CInt(Now.Ticks Mod Integer.MaxValue))
    Private m_objTimer As System.Timers.Timer
    Private m_TimeElapsed As Boolean

    ''' <summary>
    ''' Pauses the calling thread at least for the specified interval of milliseconds.
    ''' </summary>
    ''' <param name="interval">The length of the pause in milliseconds. Must be of Integer type.</param>
    Friend Sub PauseForEvents(ByVal interval As Integer)
        ' Each call uses its own timer, so nested pauses do not disturb one another.
        Dim objTimer As New System.Timers.Timer
        ' AutoReset False makes Elapsed fire only once, which is all the wait loop needs.
        objTimer.AutoReset = False
        AddHandler objTimer.Elapsed, AddressOf OnTimedEvent
        objTimer.Interval = interval
        objTimer.Enabled = True
        m_TimeElapsed = False
        ' Elapsed is raised on a thread-pool thread. Until it disables the timer this loop keeps
        ' pumping window messages, so other UI handlers can run during the pause.
        While objTimer.Enabled
            Application.DoEvents()
        End While
        objTimer.Enabled = False
        RemoveHandler objTimer.Elapsed, AddressOf OnTimedEvent
        objTimer.Close()
        objTimer.Dispose()
    End Sub

    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        DirectCast(source, System.Timers.Timer).Enabled = False
        m_TimeElapsed = True
    End Sub

    ''' <summary>
    ''' All message helpers follow one pattern: product name as caption, culture-aware options,
    ''' argument and state errors passed to Exceptions.Handle, and no dialog at all when the owner
    ''' is already disposed.
    ''' </summary>
    Public Sub ShowErrorMessage(ByVal message As String)
        Try
            ' The workspace form is the owner, so the box stays in front of it.
            MessageBox.Show(My.Forms.FormWorkspace, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, _
            MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Sub

    Public Sub ShowWarningMessage(ByVal message As String)
        Try
            MessageBox.Show(My.Forms.FormWorkspace, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Sub

    Public Sub ShowInfoMessage(ByVal message As String)
        Try
            MessageBox.Show(My.Forms.FormWorkspace, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Sub

    Public Sub ShowInfoMessage(ByVal owner As System.Windows.Forms.IWin32Window, ByVal message As String)
        Try
            MessageBox.Show(owner, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Sub

    ''' <summary>
    ''' If MessageBox.Show throws, control leaves the Try without a Return and the function yields
    ''' DialogResult.None, which is neither Yes nor No.
    ''' </summary>
    Public Function ShowQuestionMessageYesNo(ByVal owner As System.Windows.Forms.IWin32Window, ByVal message As String) As DialogResult
        Try
            Return MessageBox.Show(owner, message, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Function

    ''' <summary>
    ''' As in the Yes/No version, a failure returns DialogResult.None, which is distinct from
    ''' Cancel.
    ''' </summary>
    Public Function ShowQuestionMessageYesNoCancel(ByVal owner As System.Windows.Forms.IWin32Window, ByVal message As String) As DialogResult
        Try
            Return MessageBox.Show(owner, message, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)

        Catch ex As System.ComponentModel.InvalidEnumArgumentException
            Exceptions.Handle(ex)

        Catch ex As System.ArgumentException
            Exceptions.Handle(ex)

        Catch ex As ObjectDisposedException
            'no biggie here, just don't show the dialog box

        Catch ex As System.InvalidOperationException
            Exceptions.Handle(ex)
        End Try
    End Function

    ''' <summary>
    ''' For left-to-right cultures no Return is reached, so the result is 0, meaning no options.
    ''' </summary>
    Public Function GetMessageBoxOptions() As Windows.Forms.MessageBoxOptions
        If System.Globalization.CultureInfo.CurrentUICulture.TextInfo.IsRightToLeft Then
            Return CType(Windows.Forms.MessageBoxOptions.RightAlign Or Windows.Forms.MessageBoxOptions.RtlReading, Windows.Forms.MessageBoxOptions)
        End If
    End Function

    ''' <summary>
    ''' Centres the notification on (left, top) and reports whether the user ticked the box not to
    ''' show it again. A 300 by 100 form at (500, 400) is placed at (350, 350).
    ''' </summary>
    Public Function ShowNotification(ByVal message As String, ByVal left As Integer, ByVal top As Integer) As Boolean
        Using f As New FormNotification()
            f.Label1.Text = message
            f.Location = New Point(left - f.Width \ 2, top - f.Height \ 2)
            f.ShowDialog()
            ' The check box is read before the Using block disposes the form.
            Return f.CheckBoxNotShow.Checked
        End Using
    End Function

    ''' <summary>
    ''' Returns a string with the returns and line feeds replaced with spaces
    ''' </summary>
    ''' <param name="str">string to parse out returns and line feeds</param>
    ''' <returns>String without carriage returns and line feeds</returns>
    ''' <remarks>Used for enumerating through the Words collection</remarks>
    Public Function StripReturns(ByVal str As String) As String
        ' CR and LF are replaced one at a time, so a CRLF pair becomes two spaces and the length
        ' never changes: "a" & vbCrLf & "b" gives "a  b". A Nothing argument throws.
        Dim strOutput As String = String.Empty
        Dim strChar As String = String.Empty
        Dim intIndex As Integer
        For intIndex = 0 To str.Length - 1
            strChar = str.Substring(intIndex, 1)
            Select Case strChar
                Case vbCr, vbLf
                    strOutput += " "
                Case Else
                    strOutput += strChar
            End Select
        Next
        Return strOutput
    End Function

    Public Function IsEvenNumber(ByVal intNumber As Integer) As Boolean
        ' Odd negative numbers give -1 from Mod, so they are reported as odd too.
        If intNumber Mod 2 = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Produces a uniform random order by repeatedly moving a random remaining item to a new
    ''' ListBox. The input box is left empty, and the returned ListBox belongs to no form.
    ''' </summary>
    Public Function RandomizeObjects(ByVal objList As ListBox) As ListBox
        Dim intRemaining As Integer = objList.Items.Count
        Dim intRandomIndex As Integer
        Dim objInsertList As New ListBox

        Dim intCounter As Integer
        ' The upper bound is evaluated once before the loop, so removing items inside it does not
        ' shorten the loop.
        For intCounter = 0 To objList.Items.Count - 1
            ' All of the remaining items each have an equal probability of being
            ' selected at this point. Choose a random selection from among those remaining.
            intRandomIndex = myRandomizer.Next(intRemaining)

            objInsertList.Items.Add(objList.Items(intRandomIndex))
            objList.Items.RemoveAt(intRandomIndex)

            ' Reduce the number of items remaining by one.
            intRemaining = intRemaining - 1
        Next
        Return objInsertList
    End Function

    ''' <summary>
    ''' Same shuffle for an ArrayList; the input list is left empty and a new list is returned.
    ''' </summary>
    Public Function RandomizeObjects(ByVal list As ArrayList) As ArrayList
        Dim intRemaining As Integer
        Dim intRandomIndex As Integer
        Dim objInsertList As New ArrayList

        intRemaining = list.Count
        Dim i As Integer
        For i = 0 To list.Count - 1
            ' All of the remaining items each have an equal probability of being
            ' selected at this point. Choose a random selection from among those remaining.
            intRandomIndex = myRandomizer.Next(intRemaining)

            objInsertList.Add(list.Item(intRandomIndex))
            list.RemoveAt(intRandomIndex)

            ' Reduce the number of items remaining by one.
            intRemaining = intRemaining - 1
        Next

        Return objInsertList
    End Function

    ''' <summary>
    ''' Only a decimal point is allowed, so signs, thousands separators and surrounding spaces all
    ''' fail. A failed parse gets one retry with a single comma turned into a point; if that also
    ''' fails the result is 1, not 0. "2.5" and "2,5" give 2.5; an empty string gives 1.
    ''' </summary>
    Public Function DecimalStringToInvariantDecimal(ByVal value As String) As Decimal
        Dim result As Decimal = 0
        If Not Decimal.TryParse(value, Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, result) Then
            Dim fixedValue As String = Utilities.EnsureInvariantDecimalString(value)
            If Not Decimal.TryParse(fixedValue, Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, result) Then
                result = 1
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Only a lone comma is replaced: the first and last comma positions coincide only when there
    ''' is exactly one. "1,5" becomes "1.5"; "1,000,000" comes back unchanged.
    ''' </summary>
    Public Function EnsureInvariantDecimalString(ByVal value As String) As String
        If value.Contains(",") Then
            If value.LastIndexOf(",", StringComparison.OrdinalIgnoreCase) <= value.IndexOf(",", StringComparison.OrdinalIgnoreCase) Then
                value = value.Replace(",", ".")
            End If
        End If

        Return value
    End Function

    Public Function IsDecimalSeparator(ByVal myChar As Char) As Boolean
        ' CChar keeps only the first character of the current culture's separator string.
        Dim decimalSeperator As Char = CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        If myChar = decimalSeperator Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies an object graph by binary serialization, so every object in it must be serializable.
    ''' Any of the listed failures is swallowed and the function returns Nothing; callers cast the
    ''' result themselves. Printer and page settings are copied without serialization.
    ''' </summary>
    Public Function DeepClone(ByVal value As Object) As Object
        'Even though the graph being serialized is deep, serialization is efficient 
        'because the memory stream doesn't have to read and write to disk. 
        'Instead, it reads and writes to RAM. Serialization doesn’t have to be a slow operation.
        Dim clone As Object = Nothing

        Using ms As New MemoryStream
            Dim f As New BinaryFormatter()

            Try
                f.Serialize(ms, value)
            Catch ex As ArgumentNullException
            Catch ex As ArgumentException
            Catch ex As System.Runtime.Serialization.SerializationException
            Catch ex As System.Security.SecurityException
            Catch ex As System.Runtime.InteropServices.ExternalException
            Catch ex As OutOfMemoryException
            End Try

            ' Rewinds the stream so deserialization starts at the first byte written.
            ms.Position = 0

            Try
                clone = f.Deserialize(ms)
            Catch ex As ArgumentNullException
            Catch ex As ArgumentException
            Catch ex As System.Runtime.Serialization.SerializationException
            Catch ex As System.Security.SecurityException
            Catch ex As System.Runtime.InteropServices.ExternalException
            Catch ex As OutOfMemoryException
            End Try
        End Using

        ' Mono cannot serialize printer or page settings.
        If clone Is Nothing AndAlso TypeOf value Is Printing.PageSettings Then clone = CType(value, Printing.PageSettings).Clone()
        If clone Is Nothing AndAlso TypeOf value Is Printing.PrinterSettings Then clone = CopyPrinterSettings(CType(value, Printing.PrinterSettings))
        Return clone
    End Function

    ''' <summary>
    ''' Mono's PrinterSettings.Clone keeps only the printer name, so this copies what the program
    ''' sets: the page range, the copies and the default page settings.
    ''' </summary>
    Private Function CopyPrinterSettings(ByVal source As Printing.PrinterSettings) As Printing.PrinterSettings
        Dim copy As New Printing.PrinterSettings
        copy.PrinterName = source.PrinterName
        copy.Copies = source.Copies
        copy.Collate = source.Collate
        copy.MinimumPage = source.MinimumPage
        copy.MaximumPage = source.MaximumPage
        copy.FromPage = source.FromPage
        copy.ToPage = source.ToPage
        copy.PrintRange = source.PrintRange
        With copy.DefaultPageSettings
            .Landscape = source.DefaultPageSettings.Landscape
            .Margins = CType(source.DefaultPageSettings.Margins.Clone(), Printing.Margins)
            .PaperSize = source.DefaultPageSettings.PaperSize
            .PaperSource = source.DefaultPageSettings.PaperSource
        End With
        Return copy
    End Function

    ''' <summary>
    ''' Mono's number box takes a number typed into it only on Return or the arrows: this gives the
    ''' box the typed number, held within its limits, as when it is left.
    ''' </summary>
    Public Sub TakeTypedNumber(ByVal box As NumericUpDown)
        Dim number As Decimal
        If Decimal.TryParse(box.Text, number) Then box.Value = Math.Max(box.Minimum, Math.Min(box.Maximum, number))
    End Sub

    ''' <summary>
    ''' Integer division rounded up for positive inputs: 10 and 3 give 4, 9 and 3 give 3. A zero
    ''' value or divisor returns 0 instead of dividing by zero.
    ''' </summary>
    Public Function EvenDistribution(ByVal value As Integer, ByVal divisor As Integer) As Integer
        If value = 0 Or divisor = 0 Then Return 0

        Dim result As Integer = value \ divisor
        If result * divisor < value Then result += 1

        Return result
    End Function

    ''' <summary>
    ''' Treats value as hundredths of an inch and converts at 72 points per inch: 100 gives 72, 250
    ''' gives 180.
    ''' </summary>
    Public Function ToPoints(ByVal value As Integer) As Single
        Return CSng((value / 100) * (72))
    End Function

    Public Function ToPoints(ByVal value As Single) As Single
        Return CSng((value / 100) * (72))
    End Function

    Public Sub OpenInBrowser(ByVal uriString As Uri)
        Try
            ' The shell opens the address with its default handler; OriginalString passes the text
            ' exactly as the Uri was built from it.
            Process.Start(uriString.OriginalString)
        Catch ex As System.ComponentModel.Win32Exception
            Utilities.ShowInfoMessage("Internet browser could not be opened. Reason: " & ex.Message)
        Catch ex As ObjectDisposedException
            Utilities.ShowInfoMessage("Internet browser could not be opened. Reason: " & ex.Message)
        Catch ex As System.IO.FileNotFoundException
            Utilities.ShowInfoMessage("Internet browser could not be opened. Reason: " & ex.Message)
        End Try
    End Sub

End Module

End Namespace
