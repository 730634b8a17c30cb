Imports System.Xml.XPath

Namespace ZallaLor.ValraVo
''' <summary>
''' Base of question items. Each starts as a question with text, 1 mark, and the default question
''' font and color.
''' </summary>
<Serializable()> _
Public Class TestQuestionItem
    Inherits TestItem

    Private _pictureImage As Image
    <System.ComponentModel.Browsable(True)> _
        Public Property PictureImage() As Image
        Get
            Return _pictureImage
        End Get
        Set(ByVal value As Image)
            _pictureImage = value
        End Set
    End Property

    Private _showMore As Boolean
    <System.ComponentModel.Browsable(True)> _
    Public Property ShowMore() As Boolean
        Get
            Return _showMore
        End Get
        Set(ByVal Value As Boolean)
            _showMore = Value
        End Set
    End Property

    Public Sub New()
        ''this constructor called whenc any type item is added

        ''call abstract constriuctor
        MyBase.New()

        Me.HasText = True
        Me.IsQuestion = True

        Me.MarksValue = "1" 'if initialized with new (1)then prop later changes to 1 that text change causes a change event to  fire
        ''ans when fires, if constructor finished it will see ismodified true
        ''if not finished ToString is fired in output windows before completely defined

        'these settings will come (later) from user settings 
        'now they will come from application settings
        Me.TextFont = CType(FormWorkspace.AppSettings.DefaultQuestionsFont.Clone, Font)
        ' The question font above is a clone because TestItem.Dispose disposes TextFont. The color
        ' is copied by value.
        Me.TextColor = FormWorkspace.AppSettings.DefaultQuestionsColor

    End Sub


End Class
End Namespace
