''' <summary>
''' Keeps a list of forms and opens forms either by a type name in the SistemaRecordatorio
''' namespace, created by reflection, or from an instance the caller supplies. Each opening method
''' adds the form to the list before showing it, but only AbreFormModal removes and disposes it
''' afterwards.
''' </summary>
Public Class cFormsCollection
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal FormObject As System.Windows.Forms.Form) As System.Windows.Forms.Form
        List.Add(FormObject)
        Return FormObject
    End Function

    Public Sub Remove(ByVal FormObject As System.Windows.Forms.Form)
        List.Remove(FormObject)
    End Sub

    Public Function TransformaNameEmForm(ByVal varNameForm As String) As Object
        ' Type.GetType returns Nothing when no matching type is found, and CreateInstance then
        ' throws ArgumentNullException.
        Dim newForm As Type = Type.GetType("SistemaRecordatorio." & varNameForm)
        Dim frm As Object
        frm = Activator.CreateInstance(newForm)
        Return frm
    End Function

    Public Sub AbreFormModal(ByVal varNameForm As String)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim newForm As Type = Type.GetType("SistemaRecordatorio." & varNameForm)
        Dim frm As Windows.Forms.Form = Activator.CreateInstance(newForm)

        Add(frm)

        ' The cursor is reset before ShowDialog because ShowDialog blocks until the dialog closes.
        Windows.Forms.Cursor.Current = Cursors.Default
        frm.ShowDialog()

        Remove(frm)
        frm.Dispose()
    End Sub

    Public Function AbreForm(ByVal varNameForm As String) As Windows.Forms.Form
        Dim newForm As Type = Type.GetType("SistemaRecordatorio." & varNameForm)
        Dim frm As Windows.Forms.Form = Activator.CreateInstance(newForm)

        Add(frm)

        ' Show returns at once, so the form stays in the list after this method returns.
        frm.Show()

        Return frm

    End Function
    Public Function AbreFormPrincipal(ByVal form As Windows.Forms.Form) As Windows.Forms.Form

        Add(form)

        ' The form is returned only after the dialog closes, and it is still listed and not
        ' disposed.
        form.ShowDialog()

        Return form

    End Function

    Public Function AbreForm(ByVal form As Windows.Forms.Form) As Windows.Forms.Form

        Add(form)

        form.ShowDialog()

        Return form

    End Function

    Public Sub VerificaCarregados()
        ' Shows one message box with the Name of each form in Main.Forms.
        For Each v As Windows.Forms.Form In Main.Forms
            MessageBox.Show(v.Name)
        Next
    End Sub

End Class
