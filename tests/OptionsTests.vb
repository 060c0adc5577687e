Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' The Options form (job 8) and the resources every form is built from. Each test puts the
''' settings and the program's globals back as they were, as the tests share them.
''' </summary>
Public Class OptionsTests
    Inherits ProgramTest

    Public Sub New()
    End Sub

    <Fact>
    Public Sub Each_tab_keeps_its_settings_when_Options_opens_again()
        Dim F As New Options
        F.Show()
        ' Each value is followed by the event its box is expected to store it on, raised by hand
        ' because setting Text or Checked moves no focus.
        F.RbVAT3.Checked = True : F.TbVATRate.Text = "17.5" : Raise(F.TbVATRate, "OnLostFocus")
        F.RbLog2.Checked = True : Raise(F.RbLog2, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        F.CbLock.Checked = True : Raise(F.CbLock, "OnLeave")
        F.TbClient.Text = DataDir & "Clients"
        ' Validating the folder path is expected to show a message containing " New folder path
        ' chosen.", leading space included.
        Assert.Contains(" New folder path chosen.", Answering(Sub() Raise(F.TbClient, "OnValidated")))
        F.TbTName.Text = "Options Test Ltd" : Raise(F.TbTName, "OnLeave")
        F.RbCF2.PerformClick()
        F.TbContact.Text = "Options contact" : Raise(F.TbContact, "OnLostFocus")
        F.TbInvoiceID.Text = "OPT-INV" : Raise(F.TbInvoiceID, "OnLeave")
        F.TbStatementID2.Text = "OPT-ST2" : Raise(F.TbStatementID2, "OnLeave")
        ' Closing runs under Answering so any prompt it raises is answered.
        Answering(Sub() F.BtnClose.PerformClick())

        ' A second, separate form reads everything back, so each assertion shows the setting was
        ' stored and not merely kept by the first form.
        Dim G As New Options
        G.Show()
        Assert.True(G.RbVAT3.Checked)
        Assert.Equal("17.5", G.TbVATRate.Text)
        Assert.True(G.RbLog2.Checked)
        Assert.True(G.CbLock.Checked)
        Assert.Equal(DataDir & "Clients", G.TbClient.Text)
        Assert.Equal("Options Test Ltd", G.TbTName.Text)
        Assert.True(G.RbCF2.Checked)
        ' Choosing RbCF2 is expected to relabel its group "First Name".
        Assert.Equal("First Name", G.GbCF2.Text)
        Assert.Equal("Options contact", G.TbContact.Text)
        Assert.Equal("OPT-INV", G.TbInvoiceID.Text)
        Assert.Equal("OPT-ST2", G.TbStatementID2.Text)
        G.Dispose()
    End Sub

    <Fact>
    Public Sub A_typed_database_is_stored_as_its_folder_and_file_name()
        Dim Folder As String = DataDir & "other/"
        Directory.CreateDirectory(Folder)
        ' The copy gives the typed path a real file to point at.
        File.Copy(DataDir & "SA.mdb", Folder & "SA.mdb", True)
        Dim F As New Options
        F.Show()
        F.TbDBase.Text = Folder & "SA.mdb"
        Dim Msgs = Answering(Sub() Raise(F.TbDBase, "OnValidated"))
        Assert.Contains("New database chosen", Msgs.Last())
        ' The typed path splits at its last separator: ".../other/SA.mdb" is stored as DataPath
        ' ".../other/" and DBName "SA.mdb".
        Assert.Equal(Folder, Registry.GetValue(KeyName, "DataPath", ""))
        Assert.Equal("SA.mdb", Registry.GetValue(KeyName, "DBName", ""))
        F.Dispose()
    End Sub

    <Fact>
    Public Sub Every_form_and_named_image_loads_from_the_program_resources()
        For Each T As Type In GetType(Options).Assembly.GetTypes().Where(Function(X) X.IsSubclassOf(GetType(Form)))
            ' Building and disposing every Form subclass loads each one's resources, so any form
            ' whose resources fail to load fails the test here.
            CType(Activator.CreateInstance(T), Form).Dispose()
        Next
        Assert.NotNull(Global.ServiceAdmin.My.Resources.Resources.Close24)
        For Each N As String In {"Find.png", "Add.png", "Password.png", "Diary.png", "Save.png", "New24.png", "Save242.png"}
            ' GetManifestResourceStream(Type, name) scopes the name by the namespace of Staff, so
            ' each image must be embedded under that namespace.
            Assert.NotNull(Drawing.Image.FromStream(GetType(Staff).Assembly.GetManifestResourceStream(GetType(Staff), N)))
        Next
    End Sub
End Class
