' Stand-in for the RenleTro form validation helper: per-control rules checked as the user types or leaves the field, shown with an ErrorProvider.
Namespace RenleTro.Windows.Forms

    ''' <summary>Holds validation rules for controls and reports each check through ControlValidated.</summary>
    Public Class FormValidator

        Public Delegate Sub ControlValidatedDelegate(sender As FormValidator, ctrl As Control, isValid As Boolean)

        ''' <summary>Raised after every check of a control.</summary>
        Public Event ControlValidated As ControlValidatedDelegate

        Private ReadOnly _rules As New List(Of Tuple(Of Control, String, Func(Of Control, Boolean)))
        Private ReadOnly _errors As New ErrorProvider()

        Public Shared Function Create() As FormValidator
            Return New FormValidator()
        End Function

        ''' <summary>Adds a rule given by a function; message is shown when it fails (a default text when Nothing).</summary>
        Public Sub Add(ctrl As Control, message As String, validate As Func(Of Control, Boolean), validateOnChange As Boolean)
            Dim rule = Tuple.Create(ctrl, message, validate)
            _rules.Add(rule)
            If validateOnChange Then AddHandler ctrl.TextChanged, Sub() Check(rule)
            AddHandler ctrl.Leave, Sub() Check(rule)
        End Sub

        ''' <summary>Adds a length rule: empty text passes unless required; otherwise the length must be within
        ''' minLength..maxLength and a whole number must not be below minValue.</summary>
        Public Sub Add(ctrl As Control, minLength As Integer, maxLength As Integer, minValue As Integer, validateOnChange As Boolean, required As Boolean)
            Add(ctrl, Nothing,
                Function(c)
                    Dim text = c.Text
                    Dim number As Long
                    If text.Length = 0 Then Return Not required
                    Return text.Length >= minLength AndAlso text.Length <= maxLength AndAlso
                           Not (Long.TryParse(text, number) AndAlso number < minValue)
                End Function, validateOnChange)
        End Sub

        ''' <summary>Checks every rule (raising ControlValidated for each); True when all pass.</summary>
        Public Function Validate() As Boolean
            Dim allValid = True
            For Each rule In _rules
                allValid = Check(rule) And allValid
            Next
            Return allValid
        End Function

        Private Function Check(rule As Tuple(Of Control, String, Func(Of Control, Boolean))) As Boolean
            Dim valid = rule.Item3(rule.Item1)
            _errors.SetError(rule.Item1, If(valid, "", If(rule.Item2, "Invalid value")))
            RaiseEvent ControlValidated(Me, rule.Item1, valid)
            Return valid
        End Function

    End Class

End Namespace
