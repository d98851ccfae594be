' Stand-in for the logon dialog (SAP.LogonControlEx), which cannot be had here: a small Windows
' Forms dialog, prefilled from the logon parameters, that asks for the missing logon data and
' opens the destination through the connector stand-in.
Imports System.Windows.Forms
Imports SAP.Middleware.Connector

Namespace SAP.LogonControlEx

    Public Class LogonControlExImpl

        Private Shared ReadOnly cFields() As String = {"ASHOST", "SYSNR", "CLIENT", "USER", "PASSWD", "LANG"}
        Private Shared ReadOnly cLabels() As String = {"Application server", "System number", "Client", "User", "Password", "Language"}

        Private mDestination As RfcDestination

        ''' <summary>Shows the dialog; the opened destination, or Nothing when it is cancelled.</summary>
        Public Function Logon(ByVal iParentWindow As Long, ByVal iParameters As RfcConfigParameters, ByVal iFlag As Boolean) As RfcDestination
            Using lForm As New Form
                lForm.Text = "Logon"
                lForm.FormBorderStyle = FormBorderStyle.FixedDialog
                lForm.StartPosition = FormStartPosition.CenterScreen
                lForm.ClientSize = New Drawing.Size(330, 30 * cFields.Length + 50)
                Dim lBoxes As New List(Of TextBox)
                For lIndex As Integer = 0 To cFields.Length - 1
                    lForm.Controls.Add(New Label With {.Text = cLabels(lIndex), .Left = 10, .Top = 13 + 30 * lIndex, .Width = 120})
                    Dim lBox As New TextBox With {.Name = cFields(lIndex), .Left = 140, .Top = 10 + 30 * lIndex, .Width = 180}
                    If iParameters.ContainsKey(cFields(lIndex)) Then lBox.Text = iParameters(cFields(lIndex))
                    If cFields(lIndex) = "PASSWD" Then lBox.UseSystemPasswordChar = True
                    lForm.Controls.Add(lBox)
                    lBoxes.Add(lBox)
                Next
                Dim lOk As New Button With {.Name = "OK", .Text = "Log On", .Left = 140, .Top = 30 * cFields.Length + 15, .DialogResult = DialogResult.OK}
                Dim lCancel As New Button With {.Name = "Cancel", .Text = "Cancel", .Left = 230, .Top = lOk.Top, .DialogResult = DialogResult.Cancel}
                lForm.Controls.AddRange({lOk, lCancel})
                lForm.AcceptButton = lOk
                lForm.CancelButton = lCancel
                If lForm.ShowDialog() <> DialogResult.OK Then Return Nothing
                For Each lBox As TextBox In lBoxes
                    iParameters(lBox.Name) = lBox.Text
                Next
            End Using
            mDestination = RfcDestinationManager.GetDestination(iParameters)
            Return mDestination
        End Function

        ''' <summary>Shows the back end's system messages (function SYSTEM_MESSAGES_GET), if it has any.</summary>
        Public Sub SystemMessages()
            If mDestination Is Nothing OrElse Not StandIn.StandInBackend.FunctionExists("SYSTEM_MESSAGES_GET") Then Return
            Dim lFunction As RfcFunction = mDestination.CreateFunction("SYSTEM_MESSAGES_GET")
            lFunction.Invoke(mDestination)
            Dim lLines As New List(Of String)
            For Each lRow As RfcStructure In lFunction.GetTable("E_T_MESSAGES")
                lLines.Add(lRow.GetString("TEXT"))
            Next
            If lLines.Count > 0 Then MessageBox.Show(String.Join(Environment.NewLine, lLines), "System messages")
        End Sub

    End Class

End Namespace
