Imports System.IO
Imports ZallaLor.ValraVo.Enumerations

Namespace ZallaLor.ValraVo.Tests
    ''' <summary>
    ''' The rules the program's own settings and legacy import rest on.
    ''' </summary>
    <Collection("Workspace")>
    Public Class OwnTypesTests
        ''' <summary>
        ''' Writes a settings object, starts a second FormWorkspace and checks that it loads the
        ''' same colours, font, switch, number, text, nested picture settings and recent list.
        ''' </summary>
        <Fact>
        Public Sub SettingsWrittenOnExitAreReadOnStart()
            Workspace.Run(Sub(form)
                              Dim saved As New ApplicationSettings
                              ' A colour built from ARGB values is compared through ToArgb below,
                              ' because Color equality also looks at whether a colour is named.
                              ' Color.Red is compared directly, so the named colour must come back
                              ' as named.
                              saved.DefaultQuestionsColor = Color.FromArgb(255, 10, 20, 30)
                              saved.DefaultMarksColor = Color.Red
                              ' The font is checked by name, size and style rather than by Font
                              ' equality.
                              saved.DefaultQuestionsFont = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold Or FontStyle.Underline)
                              saved.AutoSpellCheck = False
                              saved.DefaultImageImportSize = 321
                              saved.TrueFalseText1 = "Yes"
                              saved.DefaultDocumentTitleGroupProperties.Picture.PictureAlign = AlignmentEnumeration.Left
                              saved.DefaultDocumentTitleGroupProperties.Picture.Image = New Bitmap(3, 2)
                              saved.RecentDocuments.Add("/tmp/recent.tst")
                              ' The settings are written before the new workspace is created,
                              ' whose AppSettings are checked for these values.
                              saved.WriteProperties()
                              Try
                                  ' The second workspace is disposed by Using once the checks end.
                                  Using started As New FormWorkspace
                                      Dim settings As ApplicationSettings = started.AppSettings
                                      Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), settings.DefaultQuestionsColor.ToArgb())
                                      Assert.Equal(Color.Red, settings.DefaultMarksColor)
                                      Assert.Equal(saved.DefaultQuestionsFont.Name, settings.DefaultQuestionsFont.Name)
                                      Assert.Equal(14.0F, settings.DefaultQuestionsFont.Size)
                                      Assert.Equal(FontStyle.Bold Or FontStyle.Underline, settings.DefaultQuestionsFont.Style)
                                      Assert.False(settings.AutoSpellCheck)
                                      Assert.Equal(321, settings.DefaultImageImportSize)
                                      Assert.Equal("Yes", settings.TrueFalseText1)
                                      Assert.Equal(AlignmentEnumeration.Left, settings.DefaultDocumentTitleGroupProperties.Picture.PictureAlign)
                                      ' Only the size of the 3 by 2 bitmap is compared after the
                                      ' reload.
                                      Assert.Equal(New Size(3, 2), settings.DefaultDocumentTitleGroupProperties.Picture.Image.Size)
                                      Assert.Equal({"/tmp/recent.tst"}, settings.RecentDocuments.ToArray())
                                  End Using
                              Finally
                                  ' Deletes the written settings file in the Finally, so later
                                  ' workspaces start without these values even when an assert
                                  ' fails.
                                  File.Delete(Path.Combine(FileUtilities.AcquireApplicationDataPath(), "appsettings.xml"))
                              End Try
                          End Sub)
        End Sub

        ''' <summary>
        ''' A version 2 test keeps fonts, colours and switches as the framework printed them; the
        ''' import turns them back into values.
        ''' </summary>
        <Fact>
        Public Sub LegacyValuesAreConverted()
            ' The legacy file goes to the temp folder and is deleted once the test is closed.
            Dim legacyFile As String = Path.Combine(Path.GetTempPath(), "legacy-values.sht")
            ' Each property holds a value in printed text: one font in converter form, one in its
            ' ToString form, one colour as ARGB fields, one as a name, and a Boolean as "No".
            File.WriteAllText(legacyFile,
                "<Test xmlns=""http://www.zallalor.com""><DocumentProperties>" &
                "<Property name=""QuestionFont"" type=""Font"" value=""DejaVu Sans, 14pt, style=Bold, Underline"" />" &
                "<Property name=""SectionTitleFont"" type=""Font"" value=""[Font: Name=DejaVu Serif, Size=9.75, Units=3, GdiCharSet=0, GdiVerticalFont=False]"" />" &
                "<Property name=""KeyColor"" type=""Color"" value=""Color [A=255, R=0, G=128, B=0]"" />" &
                "<Property name=""ColumnLineColor"" type=""Color"" value=""Color [Red]"" />" &
                "<Property name=""ShowAnswerCircles"" type=""Boolean"" value=""No"" />" &
                "</DocumentProperties></Test>")
            Workspace.Run(Sub(form)
                              ' Opening the file puts the fonts in the design view's
                              ' LegacyDocumentFontsAndColors, and the colours and the switch in
                              ' the document's properties.
                              form.OpenTest(legacyFile)
                              Dim test As UTestDoc = form.CurrentTest
                              Try
                                  Dim legacy As LegacyDocumentProperties = test.MyDesignView.LegacyDocumentFontsAndColors
                                  Assert.Equal("DejaVu Sans", legacy.QuestionFont.Name)
                                  Assert.Equal(14.0F, legacy.QuestionFont.Size)
                                  Assert.Equal(FontStyle.Bold Or FontStyle.Underline, legacy.QuestionFont.Style)
                                  Assert.Equal("DejaVu Serif", legacy.SectionTitleFont.Name)
                                  ' The size 9.75 comes from the "Size=" field of the ToString
                                  ' form.
                                  Assert.Equal(9.75F, legacy.SectionTitleFont.Size)
                                  Dim properties As DocumentProperties = test.MyDocumentView.Document.Properties
                                  ' The colour parsed from ARGB fields is compared through ToArgb,
                                  ' while the named Red is compared directly.
                                  Assert.Equal(Color.FromArgb(0, 128, 0).ToArgb(), properties.DocumentLayout.KeyTextColor.ToArgb())
                                  Assert.Equal(Color.Red, properties.DocumentLayout.ColumnLineColor)
                                  ' The "No" in the file becomes False.
                                  Assert.False(properties.QuestionItems.MultipleChoice.AnswerCirclesVisible)
                              Finally
                                  ' The test is closed before its file is deleted.
                                  form.CloseTest()
                                  File.Delete(legacyFile)
                              End Try
                          End Sub)
        End Sub
    End Class
End Namespace
