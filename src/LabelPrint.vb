' Prints one Brother label by filling a template's FullName and Address objects, with the printer,
' template folder and template file read from the current user's registry settings. If the printer
' name lacks "Brother" or the template cannot be opened, a message is shown instead of printing.
Imports bpac

Module LabelPrint

    Public Sub BrotherPrint(ByVal LabelAddress As String, Optional ByVal LabelName As String = Nothing)
        'Assumes label has only two lines: salutation and address

        Dim LabelPrinter As String = CStr(If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", ""), ""))
        ' A missing LabelPrinter value reads as "", so it fails this test.
        If LabelPrinter.Contains("Brother") Then
            Dim doc As bpac.Document = CreateObject("bpac.Document")
            Dim RootFolder As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RootFolder", "C:\Alvobex\SA"))
            Dim PrinterFile As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address2.lbx"))
            RootFolder = RootFolder & "\Templates\" & PrinterFile

            With Customer
                If doc.Open(RootFolder) Then
                    ' A LabelName that is not Nothing is used as given; otherwise the Customer
                    ' title, first name and last name are joined with single spaces.
                    doc.GetObject("FullName").Text = If(LabelName, CStr(.CmbTitle.Text) & " " & CStr(.CmbFirstName.Text) & " " & CStr(.CmbLastName.Text))
                    doc.GetObject("Address").Text = LabelAddress
                    doc.SetPrinter(LabelPrinter, True)
                    doc.StartPrint(RootFolder, bpac.PrintOptionConstants.bpoDefault)
                    doc.PrintOut(1, bpac.PrintOptionConstants.bpoDefault)
                    doc.EndPrint()
                    doc.Close()
                Else
                    AutohideMsg("Label file " & PrinterFile & " not found or incorrect label type chosen!", 0)
                End If
            End With

        Else
            AutohideMsg("Not a supported printer", 40)
        End If
    End Sub

End Module
