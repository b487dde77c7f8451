''' <summary>
''' Error flags that insertaLog stores with an event.
''' </summary>
Public Enum OPERACION
    ROL_VENDEDOR = 2
End Enum
