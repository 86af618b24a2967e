''' <summary>
''' Runs a caller-supplied delegate inside a MindManager document transaction. Execute picks the
''' given document, or the active one, and stores the handler. It then starts the transaction and
''' waits until it finishes. The transaction's Execute event calls p_Transaction_Execute, which
''' invokes the stored handler. Destroy drops the cached document, transaction and handler.
''' </summary>
Friend Class clsTransactionWrapper

    Private s__Name As String
    Private m__Document As Mindjet.MindManager.Interop.Document
    Private WithEvents m__Transaction As Mindjet.MindManager.Interop.Transaction
    Private p__Handler As TransactionHandler

    Friend Delegate Sub TransactionHandler(ByVal m_Document As Mindjet.MindManager.Interop.Document)

    Friend Sub New(ByVal s_Name As String)
        m__Document = Nothing
        m__Transaction = Nothing
        s__Name = s_Name
    End Sub

    Friend Function Execute(ByVal m_Document As Mindjet.MindManager.Interop.Document, ByVal p_Handler As TransactionHandler, Optional ByVal b_IsUndoable As Boolean = False, Optional ByVal s_UndoCaption As String = "", Optional ByVal s_Context As String = "") As Boolean
        Dim bResult As Boolean = False
        Try
            ' With no document passed and no documents open, nothing runs and the result is False.
            If m_Document Is Nothing AndAlso Connect.OMapMm(False).Count > 0 Then
                m_Document = Connect.OMapMm.ActiveDocument
            End If
            If m_Document IsNot Nothing Then
                ' A new transaction is made only for a different document or after a failure
                ' cleared it. A repeat call on the same document reuses the old one and ignores
                ' its new caption and undo flag.
                If Not m_Document Is m__Document Or m__Transaction Is Nothing Then
                    m__Document = m_Document
                    m__Transaction = m__Document.NewTransaction(s_UndoCaption)
                    m__Transaction.IsUndoable = b_IsUndoable
                End If
                ' This must be set before Start, because the Execute event reads it.
                p__Handler = p_Handler
                If m__Transaction IsNot Nothing Then
                    m__Transaction.Start()
                    System.Threading.Thread.Sleep(10)
                    ' Sleep(0) gives up the time slice while polling. True is returned even when
                    ' the handler failed, since the callback catches its errors.
                    While m__Transaction.IsExecuting
                        System.Threading.Thread.Sleep(0)
                    End While
                    bResult = True
                End If
            End If
        Catch ex As Exception
            Commons.p_HandleError("", Commons.f_Format("clsTransactionWrapper(%1%).Execute failed (%2%) :%n%%3%%n%%4%", s__Name, s_Context, ex.Message, ex.StackTrace, "%5%", "%6%", "%7%", "%8%", "%9%"), Nothing)
            bResult = False
            ' Clearing this makes the next Execute build a fresh transaction.
            m__Transaction = Nothing
        End Try
        Return bResult
    End Function

    Friend Sub Destroy()
        If m__Document IsNot Nothing Then
            m__Document = Nothing
        End If
        If m__Transaction IsNot Nothing Then
            m__Transaction = Nothing
        End If
        p__Handler = Nothing
    End Sub

    Private Sub p_Transaction_Execute(ByVal m_Document As Mindjet.MindManager.Interop.Document) Handles m__Transaction.Execute
        Try
            p__Handler.Invoke(m_Document)
        Catch ex As Exception
            Commons.p_HandleError("", Commons.f_Format("clsTransactionWrapper(%1%) execution callback failed:%n%%2%%n%%3%", s__Name, ex.Message, ex.StackTrace, "%4%", "%5%", "%6%", "%7%", "%8%", "%9%"), Nothing)
        End Try
    End Sub

End Class
