Public Class InOutBox


    Property UserName() As String
        Get
            Return TextBox_Pasword.Text
        End Get
        Set(ByVal Value As String)
            TextBox_Pasword.Text = Value
        End Set
    End Property

    Dim FailedInOutBoxFlag As Boolean
    ''' <summary>
    ''' A Boolean exposed as String: reads give "True" or "False", and writes must be text CBool
    ''' accepts.
    ''' </summary>
    Property FailedInOutBox() As String
        Get
            Return FailedInOutBoxFlag
        End Get
        Set(ByVal Value As String)
            FailedInOutBoxFlag = CBool(Value)
        End Set
    End Property


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        FailedInOutBoxFlag = False
        ' Setting DialogResult ends ShowDialog and hides the box without disposing it, so the
        ' caller can still read the password and flag.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        FailedInOutBoxFlag = True
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
