Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's interface texts (My.Resources.propLang), read from My\propLang.resx.</summary>
    Friend Module propLang

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PosteWin_v4._0.propLang", GetType(propLang).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property str69() As String
            Get
                Return ResourceManager.GetString("str69", Nothing)
            End Get
        End Property

        Friend ReadOnly Property str179() As String
            Get
                Return ResourceManager.GetString("str179", Nothing)
            End Get
        End Property

        Friend ReadOnly Property str181() As String
            Get
                Return ResourceManager.GetString("str181", Nothing)
            End Get
        End Property

        Friend ReadOnly Property str182() As String
            Get
                Return ResourceManager.GetString("str182", Nothing)
            End Get
        End Property
    End Module
End Namespace
