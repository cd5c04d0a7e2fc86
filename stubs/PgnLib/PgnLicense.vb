' Stand-in for the maker's PgnLib.PgnLicense, which can't be had. It always gives the
' unlicensed limits: there is no key and nothing here lifts them.
Namespace PgnLib

    Public Class PgnLicense

        ' 影縫い/鎌鼬 runs per start
        Public ReadOnly Property kn_exec_kagenui As Integer
            Get
                Return 1
            End Get
        End Property

        ' highest count index for 影縫い
        Public ReadOnly Property kn_loop_kagenui As Integer
            Get
                Return 1
            End Get
        End Property

        ' highest size index for 影縫い/鎌鼬
        Public ReadOnly Property kn_size_kagenui As Integer
            Get
                Return 1
            End Get
        End Property

        ' highest count index for every method (index 5, 800, is refused)
        Public ReadOnly Property kn_loop_max As Integer
            Get
                Return 4
            End Get
        End Property

    End Class

End Namespace
