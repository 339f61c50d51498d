Namespace My

    'THE COMPILER'S MY.MYAPPLICATION SUPPLIES SUB MAIN; THIS HANDS IT THE MAIN FORM.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WLMBST.Form1
        End Sub
    End Class
End Namespace
