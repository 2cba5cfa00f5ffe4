Imports Oracle.DataAccess.Client

Namespace Global.clsTENPO
    ''' <summary>
    ''' 店舗マスタ (TENPO) queries.
    ''' </summary>
    Public Class mclsTENPO
        '項目番号 0～38
        Public gbln有効(38) As Boolean
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrTENPO_Name As String

        ''' <summary>
        ''' Runs the SQL and hands the filled table back in dtb; False on a failed query.
        ''' </summary>
        Public Function pfcSQL_DataTable_EXEC(ByVal strSQL As String, ByRef dtb As DataTable) As Boolean
            Dim dtbWork As New DataTable
            Try
                Dim adp As New OracleDataAdapter(New OracleCommand(strSQL, mcnnMate))
                adp.Fill(dtbWork)
            Catch ex As Exception
                Return False
            End Try
            dtb = dtbWork
            Return True
        End Function

        ''' <summary>
        ''' Refills dtb (CD, CDNM, NM) with every store of mintKAISYA in code order.
        ''' </summary>
        Public Sub fncSQL_DataTable_DataGridIndex_Get(ByVal dtb As DataTable)
            Dim cmd As New OracleCommand("SELECT CD, NM FROM TENPO WHERE KAISYA = :KAISYA ORDER BY CD", mcnnMate)
            Dim dtbWork As New DataTable
            cmd.Parameters.Add("KAISYA", mintKAISYA)
            Dim adp As New OracleDataAdapter(cmd)
            adp.Fill(dtbWork)
            If Not dtb.Columns.Contains("NM") Then dtb.Columns.Add("NM", GetType(String))
            dtb.Rows.Clear()
            For Each row As DataRow In dtbWork.Rows
                dtb.Rows.Add(row("CD").ToString, row("CD").ToString & " " & row("NM").ToString, row("NM").ToString)
            Next
        End Sub

        ''' <summary>
        ''' Sets mstrTENPO_Name to the name of store mintCD of mintKAISYA, empty when there is none.
        ''' </summary>
        Public Sub fncTENPO_Check()
            Dim cmd As New OracleCommand("SELECT NM FROM TENPO WHERE KAISYA = :KAISYA AND CD = :CD", mcnnMate)
            Dim dtb As New DataTable
            cmd.Parameters.Add("KAISYA", mintKAISYA)
            cmd.Parameters.Add("CD", mintCD)
            Dim adp As New OracleDataAdapter(cmd)
            mstrTENPO_Name = ""
            If adp.Fill(dtb) > 0 Then mstrTENPO_Name = dtb.Rows(0).Item("NM").ToString
        End Sub
    End Class
End Namespace
