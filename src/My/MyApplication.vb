Namespace My

    Partial Friend Class MyApplication

        ' Mono draws the bordered AutoSize labels blank unless compatible text rendering is on.
        Protected Shared Shadows ReadOnly Property UseCompatibleTextRendering() As Boolean
            Get
                Return True
            End Get
        End Property
    End Class
End Namespace
