' Stand-in for Windows' certificate selection dialog (X509Certificate2UI and X509SelectionFlag of
' System.Security), which Mono does not implement. It is built into the program in place of
' System.Security's: a small modal window that lists the certificates it is given (subject, issuer,
' expiry) with Aceptar and Cancelar.
Namespace Global.System.Security.Cryptography.X509Certificates

    Public Enum X509SelectionFlag
        SingleSelection
    End Enum

    Public NotInheritable Class X509Certificate2UI

        ''' <summary>
        ''' Returns a collection with the certificate chosen, or an empty one on Cancelar.
        ''' </summary>
        Public Shared Function SelectFromCollection(ByVal certificates As X509Certificate2Collection, ByVal title As String, ByVal message As String, ByVal selectionFlag As X509SelectionFlag) As X509Certificate2Collection
            Dim elegidos As New X509Certificate2Collection()
            Using dialogo As New Form()
                dialogo.Text = title
                dialogo.ClientSize = New Size(640, 260)
                dialogo.StartPosition = FormStartPosition.CenterScreen
                Dim lista As New ListView()
                lista.View = View.Details
                lista.FullRowSelect = True
                lista.MultiSelect = False
                lista.HideSelection = False
                lista.SetBounds(8, 28, 624, 190)
                lista.Columns.Add("Emitido para", 300)
                lista.Columns.Add("Emitido por", 220)
                lista.Columns.Add("Caduca", 100)
                For Each certificado As X509Certificate2 In certificates
                    Dim fila As New ListViewItem(New String() {certificado.Subject, certificado.Issuer, certificado.NotAfter.ToShortDateString()})
                    fila.Tag = certificado
                    lista.Items.Add(fila)
                Next
                If lista.Items.Count > 0 Then lista.Items(0).Selected = True
                Dim aceptar As New Button()
                aceptar.Text = "Aceptar"
                aceptar.DialogResult = DialogResult.OK
                aceptar.SetBounds(472, 226, 75, 25)
                Dim cancelar As New Button()
                cancelar.Text = "Cancelar"
                cancelar.DialogResult = DialogResult.Cancel
                cancelar.SetBounds(557, 226, 75, 25)
                Dim texto As New Label()
                texto.Text = message
                texto.SetBounds(8, 8, 624, 16)
                dialogo.Controls.AddRange(New Control() {texto, lista, aceptar, cancelar})
                dialogo.AcceptButton = aceptar
                dialogo.CancelButton = cancelar
                If dialogo.ShowDialog() = DialogResult.OK AndAlso lista.SelectedItems.Count > 0 Then
                    elegidos.Add(CType(lista.SelectedItems(0).Tag, X509Certificate2))
                End If
            End Using
            Return elegidos
        End Function
    End Class
End Namespace
