Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Reads the pharmacy store's quotations and its hospital parameter from the database.
    ''' </summary>
    Public Class PharmacyStoreBLL

        ''' <summary>
        ''' Quotations of a store counter dated from fromDate to toDate, both days included. An
        ''' empty quotation number or item code filters nothing.
        ''' </summary>
        Public Function GetQutationList(ByVal storeCounter As String, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal quotationNo As String, ByVal itemCode As String) As DataTable
            Dim sql As String = "SELECT q.qu_no, q.qud_date, s.suc_name, q.quc_desc, q.qud_expiry, q.qun_amount, q.quc_cancel," &
                " CASE WHEN q.qud_expiry < CURRENT_DATE THEN 'Y' ELSE 'N' END AS expiry, q.quc_slno" &
                " FROM quotation q JOIN supplier s ON s.suc_code = q.suc_code" &
                " WHERE q.store_counter = @counter AND q.qud_date BETWEEN @from AND @to" &
                " AND (@no = '' OR q.qu_no::text = @no)" &
                " AND (@item = '' OR EXISTS (SELECT 1 FROM quotation_item i WHERE i.quc_slno = q.quc_slno AND i.item_code = @item))"
            Using command As New NpgsqlCommand(sql)
                command.Parameters.AddWithValue("counter", storeCounter)
                command.Parameters.AddWithValue("from", NpgsqlTypes.NpgsqlDbType.Date, fromDate.Date)
                command.Parameters.AddWithValue("to", NpgsqlTypes.NpgsqlDbType.Date, toDate.Date)
                command.Parameters.AddWithValue("no", quotationNo)
                command.Parameters.AddWithValue("item", itemCode)
                Return Database.Fill(command)
            End Using
        End Function

        ''' <summary>
        ''' The number of decimal places of amounts.
        ''' </summary>
        Public Function GetHospitalParam() As Integer
            Using command As New NpgsqlCommand("SELECT amount_decimals FROM hospital_param")
                Return CInt(Database.Fill(command).Rows(0)(0))
            End Using
        End Function
    End Class
End Namespace
