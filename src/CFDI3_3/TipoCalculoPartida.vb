' Numbers the calculation kinds a CFDI3_3 line item can use.
Namespace CFDI3_3
Public Enum TipoCalculoPartida
    PARTIDA = 1
    IEPS_GASOLINA = 2
    IEPS_GASOLINA_MAGNA = 3
    IEPS_GASOLINA_PREMIUM = 4
    IEPS_GASOLINA_DIESEL = 5
    IEPS_TABACO = 6
End Enum
End Namespace
