Imports System.Data.OleDb
''' <summary>
''' One part of the Stock table. Callers set TbParameter1 before Show, on an open form as well: "0"
''' shows part gl_StockId and "1" an empty new part, so the change of TbParameter1 loads the form.
''' </summary>
Public Class Stock
    Private m_DA As OleDbDataAdapter
    Private m_CB As OleDbCommandBuilder
    Private m_DT As DataTable

    Private Sub TbParameter1_TextChanged(sender As Object, e As EventArgs) Handles TbParameter1.TextChanged
        If TbParameter1.Text = "1" Then gl_StockId = 0
        m_DA = New OleDbDataAdapter("SELECT * FROM [Stock] WHERE [StockID] = ?", gs_Connection)
        m_DA.SelectCommand.Parameters.AddWithValue("@StockID", gl_StockId)
        m_CB = New OleDbCommandBuilder(m_DA)
        m_DT = New DataTable
        m_DA.Fill(m_DT)
        If m_DT.Rows.Count = 0 Then m_DT.Rows.Add(m_DT.NewRow())
        With m_DT.Rows(0)
            TbPartNo.Text = .Item("PartNo") & ""
            TbDescription.Text = .Item("Description") & ""
            TbStockMin.Text = Val(.Item("StockMin") & "")
            TbStockNow.Text = Val(.Item("StockNow") & "")
            TbStockMax.Text = Val(.Item("StockMax") & "")
            DtpDateRec.Value = If(IsDBNull(.Item("DateRec")), Today, .Item("DateRec"))
            TbPrice.Text = Format(Val(.Item("Price") & ""), "0.00")
            TbTrade.Text = Format(Val(.Item("Trade") & ""), "0.00")
        End With
    End Sub

    ''' <summary>
    ''' Saves the part; an empty stock level is saved as 0, as PartFind compares the levels. A new
    ''' part is then shown again as the part saved.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        With m_DT.Rows(0)
            .Item("PartNo") = TbPartNo.Text
            .Item("Description") = TbDescription.Text
            .Item("StockMin") = CInt(Val(TbStockMin.Text))
            .Item("StockNow") = CInt(Val(TbStockNow.Text))
            .Item("StockMax") = CInt(Val(TbStockMax.Text))
            .Item("DateRec") = DtpDateRec.Value.Date
            .Item("Price") = CDec(Val(TbPrice.Text))
            .Item("Trade") = CDec(Val(TbTrade.Text))
        End With
        m_DA.Update(m_DT)
        If gl_StockId = 0 Then
            gl_StockId = CInt(GetField("SELECT MAX([StockID]) AS LastID FROM Stock", "LastID", "Numeric"))
            TbParameter1.Text = "0"
        End If
        AutohideMsg("Part " & TbPartNo.Text & " saved", 0)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
