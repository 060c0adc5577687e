' Stand-in for Microsoft Word, which Automation.PrintStatement and Automation.PrintInvoice start
' late-bound with CreateObject("Word.Application"). Only the members they call: Documents.Add(template),
' Document.Bookmarks.Exists(name), Bookmarks.Item(name).Range.Text = value, Application.Visible.
' The template is a text file in which a bookmark is written [Name]. Each document is written, as it
' is filled in, to ~/Word/DocumentN.txt (N the next free number), where a run can read it back.
Imports System.IO

Namespace Global.Word

    <Global.System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents
    End Class

    Public Class Documents
        ''' <summary>
        ''' A new document holding the template's text; a missing template throws, as Word fails.
        ''' </summary>
        Public Function Add(Template As String) As Document
            Return New Document(File.ReadAllText(Template))
        End Function
    End Class

    Public Class Document
        Friend Text As String
        Private ReadOnly mPath As String
        Public ReadOnly Property Bookmarks As Bookmarks

        Friend Sub New(TemplateText As String)
            Dim Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Word")
            Directory.CreateDirectory(Folder)
            Dim N As Integer = 1
            Do While File.Exists(Path.Combine(Folder, "Document" & N & ".txt"))
                N += 1
            Loop
            mPath = Path.Combine(Folder, "Document" & N & ".txt")
            Text = TemplateText
            Bookmarks = New Bookmarks(Me)
            Save()
        End Sub

        Friend Sub Save()
            File.WriteAllText(mPath, Text)
        End Sub
    End Class

    Public Class Bookmarks
        Private ReadOnly mDoc As Document

        Friend Sub New(Doc As Document)
            mDoc = Doc
        End Sub

        Public Function Exists(Name As String) As Boolean
            Return mDoc.Text.Contains("[" & Name & "]")
        End Function

        Public Function Item(Name As String) As Bookmark
            Return New Bookmark With {.Range = New Range(mDoc, "[" & Name & "]")}
        End Function
    End Class

    Public Class Bookmark
        Public Property Range As Range
    End Class

    Public Class Range
        Private ReadOnly mDoc As Document
        Private ReadOnly mMark As String

        Friend Sub New(Doc As Document, Mark As String)
            mDoc = Doc
            mMark = Mark
        End Sub

        ''' <summary>
        ''' Setting the text puts it in place of the bookmark, and the document is written again.
        ''' </summary>
        Public WriteOnly Property Text As String
            Set(Value As String)
                mDoc.Text = mDoc.Text.Replace(mMark, Value)
                mDoc.Save()
            End Set
        End Property
    End Class

End Namespace
