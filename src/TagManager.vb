Imports System.IO
Imports RenleTro.CabineTRACK.AWC

''' <summary>
''' Gives the label for the current item: the label template carrying the EPC that its tag is to
''' be encoded with, built from the item number and its process code.
''' </summary>
Friend Class TagManager
    Public ItemNumber As String
    Public ProcessCode As Integer

    Friend Class Template
        Public Text As String
    End Class

    Public Shared Function Create(ByVal shiftManager As ShiftManager) As TagManager
        Return New TagManager()
    End Function

    ''' <summary>
    ''' Read from the template file each time, so an edited template is used from the next label.
    ''' </summary>
    Public ReadOnly Property LabelTemplate As Template
        Get
            Dim epc As String = New AWCTag(ItemNumber, ProcessCode).EPCHexString
            Return New Template With {.Text = File.ReadAllText(App.Configuration.LabelTemplatePath).Replace("[EPC]", epc)}
        End Get
    End Property
End Class
