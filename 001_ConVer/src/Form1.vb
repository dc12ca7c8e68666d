''' <summary>
''' Looks up a license key in PostgreSQL, shows the client's names and a grid of version rows, and
''' prints that same data as a paged report. Pressing Enter in either license box runs Consultar,
''' which refills the shared DataSet dsLic with the tables tabCli and tabLic. The toolbar either
''' clears the form or opens a print preview of prdReporte. Printing reads dsLic and the labels, and
''' nRenRep carries the next row across pages; BeginPrint resets it so each preview or print starts
''' from the first row.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds tabCli and tabLic, which the first Fill creates; until then tabLic does not exist,
    ''' which is why PrintPage checks Contains.
    ''' </summary>
    Private dsLic As New DataSet
    ''' <summary>
    ''' Index of the next tabLic row to print, kept between PrintPage calls so a new page resumes
    ''' where the last one stopped.
    ''' </summary>
    Private nRenRep As Integer
    Friend WithEvents prdReporte As New System.Drawing.Printing.PrintDocument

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
                'Inicializar
                txtLicSie.Text = ""
                txtLicPc.Text = ""
                lblNomFis.Text = ""
                lblNomCom.Text = ""
                lblTot.Text = ""
                ErrorProv.Clear()
                dsLic.Clear()
                txtLicSie.Focus()
            Case 4
                'Exhibir Reporte
                Cursor.Current = Cursors.WaitCursor
                Try
                    ' A new dialog is made on each click, so the toolbar handler below is attached
                    ' only to this instance.
                    Dim ppdReporte As New PrintPreviewDialog
                    ppdReporte.Document = prdReporte
                    'El botón Imprimir de la vista previa de Mono no imprime: lo hace ppdReporte_ButtonClick
                    For Each ctlPrev As Control In ppdReporte.Controls
                        If TypeOf ctlPrev Is ToolBar Then AddHandler CType(ctlPrev, ToolBar).ButtonClick, AddressOf ppdReporte_ButtonClick
                    Next
                    ' The preview renders through prdReporte, so BeginPrint and PrintPage run
                    ' while this modal dialog is open.
                    ppdReporte.ShowDialog()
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

    Private Sub ppdReporte_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        'La vista previa deja su propio PrintController en el documento
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) = 0 Then
            ' After the preview has walked every row, BeginPrint sets nRenRep back to zero, so the
            ' printed copy starts again from the first row.
            prdReporte.PrintController = New System.Drawing.Printing.StandardPrintController
            prdReporte.Print()
        End If
    End Sub

    Private Sub txtLic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLicSie.KeyPress, txtLicPc.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Marking the key handled stops the text box from processing Enter any further.
            e.Handled = True
            Consultar()
        End If
    End Sub

    Private Sub Consultar()
        'Consultar versiones de la licencia
        ErrorProv.SetError(txtLicSie, "")
        ' Only the system license is required; an empty PC license means every PC, through the
        ' second query's filter.
        If txtLicSie.Text.Trim = "" Then
            ErrorProv.SetError(txtLicSie, "Capture la licencia")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Try
            lblNomFis.Text = ""
            lblNomCom.Text = ""
            dsLic.Clear()
            Using cnnLic As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("ConVer").ConnectionString)
                Dim dadLic As New NpgsqlDataAdapter("SELECT anomfis, anomcom FROM clientes WHERE alicsie = @licsie", cnnLic)
                dadLic.SelectCommand.Parameters.AddWithValue("licsie", txtLicSie.Text.Trim)
                ' This parameter is unused by the first query but stays on the command, because
                ' the second query reuses the same SelectCommand and its parameters.
                dadLic.SelectCommand.Parameters.AddWithValue("licpc", txtLicPc.Text.Trim)
                dadLic.Fill(dsLic, "tabCli")
                ' With @licpc empty the OR matches every alicpc, so all PCs of the license come
                ' back, sorted by PC and then by system number.
                dadLic.SelectCommand.CommandText = "SELECT alicsie, alicpc, aliccon, anumsis, anomsis, adessis, averaut, to_char(afecaut, 'DD/MM/YYYY') AS afecaut, aautsp" _
                                                 & " FROM versiones WHERE alicsie = @licsie AND (@licpc = '' OR alicpc = @licpc) ORDER BY alicpc, anumsis"
                ' dsLic.Clear removed rows but kept the tables, so this Fill reloads into the
                ' existing tabLic.
                dadLic.Fill(dsLic, "tabLic")
            End Using
            grdLic.SetDataBinding(dsLic, "tabLic")
            lblTot.Text = dsLic.Tables("tabLic").Rows.Count
            ' A missing client only flags the field; tabLic stays bound and the total still
            ' reflects any version rows found.
            If dsLic.Tables("tabCli").Rows.Count = 0 Then
                ErrorProv.SetError(txtLicSie, "Licencia no encontrada")
            Else
                ' If several clients share the license, only the first row's names are shown.
                lblNomFis.Text = dsLic.Tables("tabCli").Rows(0)("anomfis")
                lblNomCom.Text = dsLic.Tables("tabCli").Rows(0)("anomcom")
            End If
        Catch ex As Exception
            MessageBox.Show("Error al consultar:" _
                          & Err.Number _
                          & " " _
                          & Err.Description, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub prdReporte_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles prdReporte.BeginPrint
        nRenRep = 0
    End Sub

    Private Sub prdReporte_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prdReporte.PrintPage
        'Reporte de lo que muestra la pantalla: encabezado, renglones de la rejilla y total
        Dim nAlt As Single = Me.Font.GetHeight(e.Graphics)
        Dim nY As Single = e.MarginBounds.Top
        e.Graphics.DrawString(Me.Text, Me.Font, Brushes.Black, e.MarginBounds.Left, nY)
        e.Graphics.DrawString("LicSie: " & txtLicSie.Text & "   " & lblNomFis.Text & "   " & lblNomCom.Text, Me.Font, Brushes.Black, e.MarginBounds.Left, nY + nAlt)
        ' The title and license line take two lines, plus one blank line before the column
        ' headers.
        nY += nAlt * 3
        ImprimirRenglon(e, nY, Nothing)
        Do While dsLic.Tables.Contains("tabLic") AndAlso nRenRep < dsLic.Tables("tabLic").Rows.Count
            'Deja lugar para el renglón y para el total
            If nY + nAlt * 4 > e.MarginBounds.Bottom Then
                ' The next page redraws the title and headers, then continues from nRenRep.
                e.HasMorePages = True
                Exit Sub
            End If
            nY += nAlt
            ImprimirRenglon(e, nY, dsLic.Tables("tabLic").Rows(nRenRep))
            nRenRep += 1
        Loop
        ' Drawn two lines below the last row, and only on the final page, because earlier pages
        ' exit the loop early.
        e.Graphics.DrawString("Total: " & lblTot.Text, Me.Font, Brushes.Black, e.MarginBounds.Left, nY + nAlt * 2)
    End Sub

    Private Sub ImprimirRenglon(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal nY As Single, ByVal renLic As DataRow)
        'Sin renglón imprime los encabezados de la rejilla
        Dim nX As Single = e.MarginBounds.Left
        ' Columns follow the grid's table style in its order and widths, so the report mirrors the
        ' grid layout.
        For Each colLic As DataGridColumnStyle In DataGridTableStyle1.GridColumnStyles
            ' Each column's MappingName must exist in tabLic; a DBNull value prints as an empty
            ' string through ToString.
            e.Graphics.DrawString(If(renLic Is Nothing, colLic.HeaderText, renLic(colLic.MappingName).ToString), Me.Font, Brushes.Black, nX, nY)
            nX += colLic.Width
        Next
    End Sub
End Class
