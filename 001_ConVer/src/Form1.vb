Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub tbaPrincipal_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbaPrincipal.ButtonClick
        ' Indexes include separators: 2 is Inicializar, 4 is Imprimir, per the Buttons.AddRange
        ' order; reordering buttons in the designer changes which case runs.
        Select Case tbaPrincipal.Buttons.IndexOf(e.Button)
            Case 2
            Case 4
                'Exhibir Reporte
                Cursor.Current = Cursors.WaitCursor
                Try
                Catch ex As Exception
                    ' Err is set from the caught exception here, so its Number and Description
                    ' describe ex.
                    MessageBox.Show("Error al exhibir reporte:" _
                                  & Err.Number _
                                  & " " _
                                  & Err.Description, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End Try
                Try
                Catch ex As Exception
                End Try
                Cursor.Current = Cursors.Default
            Case Else
        End Select
    End Sub
End Class
