' Holds the settings for showing question marks: visibility, left or right alignment, and integer
' spacing, width and position values. Only Visible and Alignment are shown for editing in a
' SmartPropertyGrid, under a "Marks" category. XmlUtilities saves and loads the object under the
' name "Marks". The constructor must run first, because it sets the defaults that a read then
' overwrites.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports VisualHint.SmartPropertyGrid

Namespace ZallaLor.ValraVo

  Public Class DocumentMarksProperties
    Implements IDisposable

#Region " Properties "

    <Browsable(True)> _
    <PropertyValueDisplayedAs("", "")> _
    Public Property Visible As Boolean

    <Browsable(True)> _
    <PropertyValueDisplayedAs("Left", "Right")> _
    Public Property Alignment As Enumerations.AlignmentEnumeration

    Public Property Spacing As Integer

    Public Property MaxWidth As Integer

    Public Property LineWidth As Integer

    Public Property Left As Integer

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Adds a "Marks" category at the root when no parent is given, or nested under the parent. It
    ''' then adds two editors bound to this instance by property name: a checkbox for Visible and
    ''' radio buttons for Alignment.
    ''' </summary>
    Public Sub GetProperties(ByVal propGrid As PropertyGrid, ByVal parentCategory As PropertyEnumerator)

      If propGrid Is Nothing Then Throw New ArgumentNullException("propGrid")

      Dim category, propertyEnum As PropertyEnumerator

      category = Nothing
      propertyEnum = Nothing

      If parentCategory Is Nothing Then
        category = propGrid.AppendRootCategory(1, "Marks")
      Else
        category = propGrid.AppendSubCategory(parentCategory, 1, "Marks")
      End If

      category.Property.Tag = Enumerations.PropertyTagEnumeration.Category

      propertyEnum = propGrid.AppendProperty(category, 2, "Visible", Me, "Visible", "")
      propertyEnum.Property.Feel = propGrid.GetRegisteredFeel("checkbox")
      propertyEnum.Property.Value.Look = New PropertyCheckboxLook
      propertyEnum.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
      propertyEnum.Property.Comment = "Determines whether the possible marks for each question are displayed on the test document."

      propertyEnum = propGrid.AppendProperty(category, 3, "Alignment", Me, "Alignment", "")
      propertyEnum.Property.Feel = propGrid.GetRegisteredFeel("radiobutton")
      propertyEnum.Property.Value.Look = New PropertyRadioButtonLook
      ' Sets the row height from the number of displayed values, so there is room for each radio
      ' button, two for Left and Right.
      propertyEnum.Property.HeightMultiplier = propertyEnum.Property.Value.GetDisplayedValues.Length
      propertyEnum.Property.Tag = Enumerations.PropertyTagEnumeration.Refresh
      propertyEnum.Property.Comment = "Specifies whether the marks are aligned to the right or to the left of the questions."

    End Sub

    ''' <summary>
    ''' Spacing, MaxWidth, LineWidth and Left stay zero until they are set or read from XML.
    ''' </summary>
    Public Sub New()
      Visible = True
      Me.Alignment = Enumerations.AlignmentEnumeration.Left
    End Sub

    Public Function WriteProperties(ByVal writer As Xml.XmlTextWriter) As Xml.XmlTextWriter

      ' A null writer is returned as null and nothing is written.
      If Not writer Is Nothing Then
        writer = XmlUtilities.WriteProperties(writer, Me, "Marks")
      End If

      Return writer

    End Function

    Public Function ReadProperties(ByVal iterator As Xml.XPath.XPathNodeIterator) As Boolean

      ' Returns True whatever this call reads or fails to find.
      XmlUtilities.ReadProperties(iterator, Me, "Marks")

      Return True

    End Function

#End Region

#Region " IDisposable "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      If Not Me.disposedValue Then
        If disposing Then
        End If
      End If
      disposedValue = True
    End Sub

#Region " IDisposable Support "

    Public Sub Dispose() Implements IDisposable.Dispose
      ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
      Dispose(True)
      GC.SuppressFinalize(Me)
    End Sub

#End Region

#End Region

  End Class

End Namespace
