Imports System.Data.OleDb

''' <summary>
''' One visit record. Its opener, Customer or Supplier, sets TbParameter1 before Show: "1" adds a
''' visit, "0" shows the visit gl_HistoryID. The visit is saved for the opener's record (CuID or
''' SuID) and the opener's history grid is filled again.
''' </summary>
Public Class History

    ' The Customer or Supplier form that opens this one sets itself here before Show.
    Friend Opener As Object

    Private Sub History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillCombo("SELECT DISTINCT [Type] FROM History ORDER BY [Type]", "Type", CmbType, True)
        MtbTime.Text = Format(Now, "HH:mm")
        If TbParameter1.Text = "0" Then HistoryDataLoad()
    End Sub

    Private Sub HistoryDataLoad()
        Dim dataTable As New DataTable
        Using cn As New OleDbConnection(gs_Connection)
            cn.Open()
            Using da As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM History WHERE HistoryID = ?", cn)
                da.SelectCommand.Parameters.AddWithValue("@HistoryID", gl_HistoryID)
                da.Fill(dataTable)
            End Using
            cn.Close()
        End Using
        If dataTable.Rows.Count > 0 Then
            With dataTable.Rows(0)
                DtpVisitDate.Value = CDate(.Item("VisitDate"))
                MtbTime.Text = .Item("VisitTime") & ""
                CmbType.Text = .Item("Type") & ""
                TbTitle.Text = .Item("Title") & ""
                TbDescription.Text = .Item("Description") & ""
                CbFlag.Checked = (.Item("Flag") & "" = "True")
                CbVoucher.Checked = (.Item("Voucher") & "" = "True")
            End With
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim DTable As New DataTable
        Dim DA As New OleDbDataAdapter("SELECT * FROM History WHERE HistoryID = ?", gc_CN)
        ' A new visit selects no row, as no HistoryID is 0, and adds one.
        DA.SelectCommand.Parameters.AddWithValue("@HistoryID", If(TbParameter1.Text = "0", gl_HistoryID, 0))
        Dim CB As New OleDbCommandBuilder(DA)
        DA.Fill(DTable)
        If DTable.Rows.Count = 0 Then DTable.Rows.Add(DTable.NewRow)
        With DTable.Rows(0)
            If TypeOf Opener Is Supplier Then
                .Item("SuID") = gl_SUId
                .Item("LastName") = CType(Opener, Supplier).CmbLastName.Text
            Else
                .Item("CuID") = gl_CUId
                .Item("LastName") = CType(Opener, Customer).CmbLastName.Text
            End If
            .Item("VisitDate") = DtpVisitDate.Value.Date
            .Item("VisitTime") = MtbTime.Text
            .Item("Type") = CmbType.Text
            .Item("Title") = TbTitle.Text
            .Item("Description") = TbDescription.Text
            .Item("Flag") = CbFlag.Checked
            .Item("Voucher") = CbVoucher.Checked
            .Item("DateUpdated") = Now
        End With
        DA.Update(DTable)
        Opener.HistoryGridFill()
        AutohideMsg("History record saved", -1)
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
