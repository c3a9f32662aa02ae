Imports System.Runtime.InteropServices
Imports ADSIMShared.General

''' <summary>
'''     Questa usercontrol disegna in modo standard il Bed reattore.
'''     Tutto ciò che c'è a corredo (titolo, colonne, ecc...) e' escluso dal controllo
'''     e deve essere disegnato dalla form.
'''     La usercontrol tollera qualsiasi tipo di form, ma l'ideale sarebbe in
'''     ADSPanel2 (cosi' si refresha quando si ridimensiona).
''' </summary>
Public Class UserControlBed
    Inherits System.Windows.Forms.UserControl

#Region " Private Members "

#Region " Variables "

    ' ControlContext del componente, che e' una struttura gerarchica organizzata per Entity (Proprieta')
    Private _controlContext As Object

    Private _simulation As Object
    Private _application As Object
    Private _flowsheet As Object

    ' Numero di layer.
    Private _lNumLayers As Integer
    ' Variabile che gestisce il sottoquadro.
    Private bLast As Short
    ' Variabili che gestiscono quanto mantiene il bed.
    Private BedHeight As Double
    Private LayerHeight() As Double
    Private IncY() As Integer

#End Region


#End Region

#Region " Public Members "

#Region " Properties "

    ''' <summary>
    '''     ControlContext del componente, che e' una struttura gerarchica organizzata per Entity (Proprieta')
    ''' </summary>
    Public Property ControlContext() As Object
        Get
            Return _controlContext
        End Get
        Set(ByVal value As Object)
            _controlContext = value
            If Not _controlContext Is Nothing Then
                ' Impostazione componente.
                _application = ControlContext.Application
                _simulation = _application.Simulation
                ' As in the base class, each reference is taken from the previous one.
                _flowsheet = _simulation.Flowsheet
            Else
                ' Reset delle variabili.
                _application = Nothing
                _simulation = Nothing
                _flowsheet = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    '''     SOLO LETTURA. Serve per potersi "sganciare" dall'evento Tick.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend ReadOnly Property UpdateTimer() As Timer
        Get
            Return tmrUpdate
        End Get
    End Property

    ''' <summary>
    '''     Riesce a mantenersi i layer attuali.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Property LNumLayers() As Integer
        Get
            Return _lNumLayers
        End Get
        Set(ByVal Value As Integer)
            ' The owning form sets this value, and the paint and hit test read layers 1 to this
            ' value from ControlContext. With zero, only the border is drawn and no band can be
            ' hit.
            _lNumLayers = Value
        End Set
    End Property

#End Region


#End Region


#Region " Private Methodes "

    ' When mouse is out of control, the Beds color change from red to black. 
    Private Sub pbxBed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxBed.LostFocus
        ' Ripristino la situazione originale.
        If bLast <> 0 Then
            bLast = 0
            toolTip.SetToolTip(pbxBed, [String].Empty)
            pbxBed.Refresh()
        End If
    End Sub

    Private Sub pbxBed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxBed.MouseLeave
        ' Ripristino la situazione originale.
        If bLast <> 0 Then
            ' Clearing bLast and repainting drops the red highlight once the pointer leaves the
            ' picture.
            bLast = 0
            toolTip.SetToolTip(pbxBed, [String].Empty)
            pbxBed.Refresh()
        End If
    End Sub

    Private Sub pbxBed_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbxBed.MouseMove
        ' Setto il ToolTipText.
        ' Ripristino la situazione originale.

        If IncY Is Nothing Then Return

        Dim I As Integer
        For I = 1 To _lNumLayers
            ' The bounds are strict, so a pointer exactly on a boundary matches no layer and bLast
            ' keeps its previous value. IncY is filled only by paint.
            If eventArgs.Y > IncY(I - 1) AndAlso eventArgs.Y < IncY(I) Then
                ' Ignoro se sono fermo su una riga.

                bLast = CShort(I)
                ' Ripristino la riga nell'oggetto toolTip 
                Dim sNewTooltip As String = "Layer " & CStr(_lNumLayers - I + 1) & " - " & ControlContext.Layer_Description(_lNumLayers - I + 1).Value

                If [String].Compare(toolTip.GetToolTip(pbxBed), sNewTooltip) <> 0 Then
                    toolTip.SetToolTip(pbxBed, sNewTooltip)
                End If

                ' Repainting redraws the band under the pointer with the red pen chosen by bLast.
                pbxBed.Refresh()
                Exit Sub
            End If
        Next I
    End Sub

    Private Sub pbxBed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbxBed.MouseDown
        Dim Item As Integer

        ' Controllo iniziale.
        If IncY Is Nothing Then Exit Sub
        ' The layer path is built from ControlContext, so a click before it is set does nothing.
        If ControlContext Is Nothing Then Exit Sub

        ' Ha cliccato su un layer.
        For Item = 1 To _lNumLayers
            If eventArgs.Y > IncY(Item - 1) AndAlso eventArgs.Y < IncY(Item) Then
                ' Cambio il cursore.
                Me.Cursor = Cursors.WaitCursor
                ' The path uses the same reversed index as the tooltip, so the settings opened
                ' belong to the layer named there.
                _simulation.LaunchFormView(ControlContext.GetPath & ".Layer(" & CStr(_lNumLayers - Item + 1) & ").Configure")
                ' Ripristino il cursore.
                Me.Cursor = Cursors.Default


                Exit For
            End If
        Next
    End Sub


    ' EVENTO-PITTURA.
    ' Si attiva quando una parte dello schermo che era nascosta (anche dalla Tooltip)
    ' o e' uscita da minimed, o e' stata ridimensionata.
    ' Il metodo dovrebbe implementare il disegno della finestra in modo da non dover
    ' richiedere costantemente il refresh dello schermo. Se il controllo non è minimizzato,
    ' a questo evento deve sempre corrispondere un occhio, altrimenti i disegni fuori
    ' dagli eventi Paint vengono cancellati con ogni Windows Message.
    ' (siccome il ridisegno gestito da più moduli di tipo PictureBox, è demandata al Win98
    ' il gestire il refresh di ogni finestra -Paint-).
    Private Sub pbxBed_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxBed.Paint
        ' Il controllo non può funzionare senza ControlContext.
        If ControlContext Is Nothing Then Exit Sub

        ' Settaggio dashstyle() dell'oggetto grafico.
        Dim dashArray As Single() = {4, 3}
        ' Alloco lo spazio con il RIDIM (in seguito uso il ReDim).
        ReDim LayerHeight(_lNumLayers - 1)

        Dim completeBedWidth As Integer
        Dim completeBedHeight As Integer

        Dim gBed As System.Drawing.Graphics

        Dim penDash As System.Drawing.Pen
        Dim penLine As System.Drawing.Pen
        Dim penLast As System.Drawing.Pen
        Dim item As Integer


        ' Calcolo le dimensioni.
        completeBedWidth = pbxBed.ClientRectangle.Width - 1
        ' The width is reduced by one so the right border lands on the last visible column, while
        ' the full height is used for scaling.
        completeBedHeight = pbxBed.ClientRectangle.Height

        ' Elimino tutte le Y calcolate antecedentemente.
        ReDim IncY(_lNumLayers)

        ' Inizializzo penna e grafica.
        gBed = e.Graphics

        ' Inizializzo la penna da Disegno.
        penDash = New System.Drawing.Pen(Color.Black, 1)
        penDash.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        penDash.DashPattern = dashArray

        penLine = New System.Drawing.Pen(Color.Black, 1)
        penLine.DashStyle = Drawing.Drawing2D.DashStyle.Solid
        ' Inizializzo la penna da Sottoquadro.
        penLast = New System.Drawing.Pen(Color.Red, 2)

        ' Ottendo l'altezza in metri del bed.
        BedHeight = 0
        ' LayerHeight is rebuilt on every paint and is the snapshot that the timer compares
        ' against.
        For item = 1 To _lNumLayers
            ' Index item-1 holds layer _lNumLayers-item+1, so the highest-numbered layer is drawn
            ' at the top. With 3 layers, item 1 reads layer 3.
            LayerHeight(item - 1) = ControlContext.layer(_lNumLayers - item + 1).Hb.Value
            BedHeight += LayerHeight(item - 1)
        Next

        ' Calcolo le Y.
        IncY(0) = 0
        For item = 1 To _lNumLayers
            ' Boundaries are cumulative pixel rows scaled to the bed height. Example: height 289
            ' with layers of 1 and 3 m gives 0, 72 (72.25 rounded) and 289 (288.75 rounded). A bed
            ' of no height leaves every boundary at the top.
            If BedHeight <> 0 Then IncY(item) = CInt(IncY(item - 1) + completeBedHeight * (LayerHeight(item - 1) / BedHeight))
        Next

        ' Cancellazione bed.
        gBed.Clear(pbxBed.BackColor)

        ' Disegno i bordi.
        gBed.DrawLine(penLine, 0, 0, 0, completeBedHeight)
        gBed.DrawLine(penLine, completeBedWidth, 0, completeBedWidth, completeBedHeight)
        gBed.DrawLine(penLine, 0, 0, completeBedWidth, 0)

        ' Disegno le linee.
        ' **===**
        For item = 1 To _lNumLayers
            ' Disegno la penna.
            ' **===**
            If bLast <> 0 AndAlso bLast = item Then
                ' Disegno la linea.
                ' **===**
                gBed.DrawLine(penLast, 0, IncY(item), completeBedWidth, IncY(item - 1))

                ' La virgola e' riferita alle coordinate.
                gBed.DrawLine(penLast, completeBedWidth, IncY(item), 0, IncY(item - 1))
            Else
                ' **===**
                gBed.DrawLine(penDash, 0, IncY(item), completeBedWidth, IncY(item - 1))
                ' The two diagonals from opposite corners draw an X across each layer band.
                gBed.DrawLine(penDash, completeBedWidth, IncY(item), 0, IncY(item - 1))
            End If

            If item <> _lNumLayers Then
                ' Separators sit one row above each boundary.
                gBed.DrawLine(penLine, 0, IncY(item) - 1, completeBedWidth, IncY(item) - 1)
            Else
                ' The bottom edge uses the last visible row rather than IncY(_lNumLayers), which
                ' can round to completeBedHeight and fall outside the picture.
                gBed.DrawLine(penLine, 0, completeBedHeight - 1, completeBedWidth, completeBedHeight - 1)
            End If
        Next
        penDash.Dispose()
        penLine.Dispose()
        penLast.Dispose()
    End Sub


    ' Questa funzione controlla se qualcosa e' cambiato nelle dimensioni dei bed e
    ' forza il repaint delle picturebox.
    Private Sub tmrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        Dim Item As Integer
        Dim bRefresh As Boolean

        ' Non posso calcolare se non è stato ancora dimensionato il listino dei carichi.
        If LayerHeight Is Nothing Then Exit Sub
        ' Non posso calcolare se non costituite il listino.
        If ControlContext.layer.Count < _lNumLayers Then Exit Sub

        ' E' necessario ridimensionare il vettore CDLParticle.
        If LayerHeight.Length < _lNumLayers Then Exit Sub

        ' Una volta sicuro che ¿lNumLayers ¿ dimensionata al num di layer da creare
        ' La procedura deve decidere se ha gia' creato i controlli o deve crearli
        ' ex-novo per la prima volta.

        Try
            bRefresh = False
            ' The guards above skip the check until a paint has sized LayerHeight and the context
            ' has at least _lNumLayers layers.
            For Item = 1 To _lNumLayers
                ' Any difference from the heights captured at the last paint forces a repaint, and
                ' that repaint captures the new heights.
                If LayerHeight(Item - 1) <> ControlContext.layer(_lNumLayers - Item + 1).Hb.Value Then
                    bRefresh = True
                End If
            Next

            If bRefresh Then pbxBed.Refresh()

        Catch
            DisplayError("tmrUpdate_Timer")
        End Try
    End Sub

#End Region

    Private Sub UserControlBed_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim gAdia As System.Drawing.Graphics
        Dim gLine As System.Drawing.Pen

        gLine = New System.Drawing.Pen(Color.Black, 1)
        gLine.DashStyle = Drawing.Drawing2D.DashStyle.Solid

        ' Metto in procinto.
        gAdia = e.Graphics
        gAdia.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' These fixed coordinates match the designer layout: pbxBed is at (19,28) and is 65 by
        ' 289, so its bottom is at 317. The top line stops at 27 and the triangle apex sits at
        ' 317.
        gAdia.DrawLine(gLine, 52, 11, 52, 27)

        gAdia.DrawLine(gLine, 53, 11, 92, 11)
        gAdia.DrawLine(gLine, 92, 3, 92, 19)

        ' Disegna la freccia.
        gAdia.DrawLine(gLine, 92, 3, 102, 12)
        gAdia.DrawLine(gLine, 102, 12, 92, 20)

        ' Un'altra linea.
        gAdia.DrawLine(gLine, 3, 342, 51, 342)
        gAdia.DrawLine(gLine, 52, 326, 52, 342)
        ' Il triangolo in corrispondenza a B
        gAdia.DrawLine(gLine, 43, 326, 59, 326)
        gAdia.DrawLine(gLine, 43, 326, 52, 317)
        gAdia.DrawLine(gLine, 60, 326, 52, 317)
        gLine.Dispose()
    End Sub

End Class
