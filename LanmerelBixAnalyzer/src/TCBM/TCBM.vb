' Exposes four functions of the native tcbmAPI library to managed code through Declare statements.
' The class holds no state and only groups the declarations. Each function takes the counts nti
' and ndat by value, then a Data buffer by reference, and returns an Integer.
Namespace TCBM
Public NotInheritable Class TCBM

    ''' <summary>
    ''' ByRef Single and Integer parameters reach the native side as pointers, while ByVal ones are
    ''' passed as plain values.
    ''' </summary>
    Declare Function tcbm_quantizationAPI Lib "tcbmAPI" ( _
        ByVal nti As Integer, _
        ByVal ndat As Integer, _
        ByRef Data As Single, _
        ByRef maxval As Single, _
        ByRef minval As Single, _
        ByVal outerrlmt As Single, _
        ByRef fixmesh As Integer, _
        ByVal maxmesh As Integer, _
        ByRef chkrst As Single, _
        ByRef opmesh As Integer _
        ) As Integer

    Declare Function tcbm_calc_criterionAPI Lib "tcbmAPI" ( _
        ByVal nti As Integer, _
        ByVal ndat As Integer, _
        ByRef Data As Single, _
        ByVal outerrlmt As Single, _
        ByRef baseVal As Single, _
        ByRef unitVal As Single, _
        ByRef Rst As Single _
        ) As Integer

    ''' <summary>
    ''' With no Ansi or Unicode modifier, Declare marshals String parameters as ANSI.
    ''' </summary>
    Declare Function tcbm_modelingAPI Lib "tcbmAPI" ( _
        ByVal nti As Integer, _
        ByVal ndat As Integer, _
        ByRef Data As Single, _
        ByRef mname As String, _
        ByVal outerrlmt As Single, _
        ByRef baseVal As Single, _
        ByRef unitVal As Single, _
        ByVal renewal As Short, _
        ByVal FF As Single _
        ) As Integer

    Declare Function tcbm_estimationAPI Lib "tcbmAPI" ( _
        ByVal nti As Integer, _
        ByVal ndat As Integer, _
        ByRef Data As Single, _
        ByRef Vname As String, _
        ByRef mname As String, _
        ByVal learning As Integer, _
        ByVal renewal As Integer, _
        ByVal FF As Single, _
        ByRef sfname As String, _
        ByRef estrst As Single, _
        ByRef mse As Single _
        ) As Integer
End Class
End Namespace
