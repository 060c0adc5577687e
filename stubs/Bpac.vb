' Stands in for the Brother b-PAC label printing component (bpac.Document), which can't be had
' here: only the members LabelPrint.vb calls. Open needs the template file to be there; PrintOut
' appends each label (printer, then every object's name and text) to Labels.txt in the home folder.
Imports System.IO

Namespace Global.bpac

    Public Enum PrintOptionConstants
        bpoDefault = 0
    End Enum

    Public Class TextObject
        Public Property Text As String = ""
    End Class

    Public Class Document
        Private Objects As New Dictionary(Of String, TextObject)
        Private Printer As String = ""
        Private Printing As Boolean

        Public Function Open(FilePath As String) As Boolean
            Return File.Exists(FilePath)
        End Function

        Public Function GetObject(Name As String) As TextObject
            If Not Objects.ContainsKey(Name) Then Objects(Name) = New TextObject
            Return Objects(Name)
        End Function

        Public Function SetPrinter(PrinterName As String, FitPage As Boolean) As Boolean
            Printer = PrinterName
            Return True
        End Function

        Public Function StartPrint(DocName As String, Options As PrintOptionConstants) As Boolean
            Printing = True
            Return True
        End Function

        Public Function PrintOut(Copies As Integer, Options As PrintOptionConstants) As Boolean
            If Not Printing Then Return False
            Dim Label As New Text.StringBuilder("Printer: " & Printer & vbLf)
            For Each Item In Objects
                Label.Append(Item.Key & ": " & Item.Value.Text & vbLf)
            Next
            For i = 1 To Copies
                File.AppendAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Labels.txt"), Label.ToString & vbLf)
            Next
            Return True
        End Function

        Public Function EndPrint() As Boolean
            Printing = False
            Return True
        End Function

        Public Sub Close()
            Objects.Clear()
        End Sub
    End Class

End Namespace
