#Region " Namespaces "

Imports System.Windows.Forms
Imports System.Xml

#End Region

Namespace ZallaLor.ValraVo

    ''' <summary>
    ''' Numbering restart marker. It holds no text and no picture.
    ''' </summary>
    <Serializable()> Public Class ItemNumbering
        Inherits TestDesignItem

#Region "Constructor"

        Public Sub New()
            MyType = "Numbering Restart"    ' "Numbering Restart" name is also used in test item context menu
            HasText = False
            IsNumberingRestart = True
        End Sub

#End Region

#Region "MetaData Methods"

        ''' <summary>
        ''' No start element is written here. The "NumberingRestart" name is passed to XmlUtilities
        ''' along with the properties.
        ''' </summary>
        Public Overrides Function WriteProperties(ByVal writer As XmlTextWriter) As XmlTextWriter
            ' Purpose: Persist the current test to xml file
            If writer IsNot Nothing Then
                writer = XmlUtilities.WriteProperties(writer, Me, "NumberingRestart")
            End If
            Return writer

        End Function

        Public Overrides Sub ReadProperties(ByVal iterator As XPath.XPathNodeIterator)
            ' Purpose: Read in properties from an xml file
            XmlUtilities.ReadProperties(iterator, Me)

        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' Takes only the restart number, and leaves the item unchanged if the editor is not a
        ''' UItemNumbering. Convert.ToInt32 rounds the Decimal to the nearest even number, so 2.5
        ''' gives 2 and 3.5 gives 4. It throws OverflowException outside the Int32 range.
        ''' </summary>
        Public Overrides Sub Update(ByVal objUTestItem As UTestItem)
            '*****************************************************************************
            ' Procedure:        Update()
            ' Purpose:          Update the numbering restart item.
            '*****************************************************************************

            Dim updateNumberingRestart As UItemNumbering

            Try
                updateNumberingRestart = CType(objUTestItem, UItemNumbering)
            Catch ex As InvalidCastException
                Exit Sub
            End Try

            ' Numbering restart number.
            NumberingRestartNumber = Convert.ToInt32(updateNumberingRestart.NumericUpDownNumber.Value)

        End Sub

        ''' <summary>
        ''' Always False, so spell check skips this item.
        ''' </summary>
        Public Overrides Function PreSpellCheck() As Boolean
            ' Purpose: Pre check to see if any text to spell check.
            '       This prevents errors from spell check when zero words in text.

            Return False

        End Function

        Public Overrides Function PreSearch(ByVal searchValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Boolean
            ' Nothing to search
            Return False

        End Function

        Public Overrides Function ReplaceAll(ByVal searchValue As String, ByVal replaceValue As String, ByVal searchOptions As System.Windows.Forms.RichTextBoxFinds) As Integer
            ' Nothing to replace
            Return 0

        End Function

        Public Overrides Function ItemHasPicture() As String
            Return "No"

        End Function

        ''' <summary>
        ''' This class declares no collections, so the shallow copy is returned as it is.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim item As ItemNumbering = CType(Me.MemberwiseClone, ItemNumbering)

            Return item

        End Function

#End Region

#Region "IDisposable Implementation"

        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Runs only once. The base is disposed only when disposing is True; otherwise only the
            ' flag is set.
            If Not Me.disposedValue Then
                If disposing Then
                    MyBase.Dispose(disposing)
                End If
            End If
            Me.disposedValue = True
        End Sub

#End Region

    End Class

End Namespace
