Partial Class DataSetCotiza
    Partial Class V_DTCotizacionDataTable

    End Class

End Class
