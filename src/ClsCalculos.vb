''' <summary>
''' Amounts of one sale or quotation line, in the line's currency, rounded to cents.
''' Total = SubTotal + IGV; ValorUnitario is the unit price without IGV.
''' </summary>
Public Class ClsCalculoVenta
    Public Property Total As Decimal
    Public Property ValorUnitario As Decimal
    Public Property SubTotal As Decimal
    Public Property IGV As Decimal
End Class

Public Class ClsCalculos
    ''' <summary>
    ''' incluyeIGV True: precio already includes IGV (the total is cantidad x precio and the base is
    ''' taken out of it, as the other forms do with / 1.18). False: precio is the value without IGV
    ''' and IGV is added on top. The rate is ClsParametrosTrib.IGV (percent).
    ''' </summary>
    Public Shared Function CalcularLineaVenta(cantidad As Decimal, precio As Decimal, incluyeIGV As Boolean) As ClsCalculoVenta
        Dim factor As Decimal = 1 + ClsParametrosTrib.IGV / 100D
        Dim r As New ClsCalculoVenta
        If incluyeIGV Then
            r.Total = Math.Round(cantidad * precio, 2)
            r.SubTotal = Math.Round(r.Total / factor, 2)
            r.IGV = r.Total - r.SubTotal
            r.ValorUnitario = Math.Round(precio / factor, 2)
        Else
            r.ValorUnitario = precio
            r.SubTotal = Math.Round(cantidad * precio, 2)
            r.IGV = Math.Round(r.SubTotal * ClsParametrosTrib.IGV / 100D, 2)
            r.Total = r.SubTotal + r.IGV
        End If
        Return r
    End Function
End Class
