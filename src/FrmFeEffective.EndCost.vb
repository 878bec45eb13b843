Partial Class FrmFeEffective
    ''' <summary>The chosen effective cost (0 when cancelled); the opener reads it after ShowDialog.</summary>
    Public EndCost As Double
End Class
