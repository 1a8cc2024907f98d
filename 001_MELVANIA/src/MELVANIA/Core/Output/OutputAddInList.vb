' Holds output add-ins in a dictionary keyed by the output type each add-in reports, so an IOutput
' object is matched to its add-in by its runtime type. A second lookup searches by add-in ID, and
' enumeration yields the add-ins themselves.
Namespace MELVANIA.Core.Output

    ''' <summary>
    ''' This is a collection of output addin objects.
    ''' </summary>
    Public Class OutputAddInList
        Implements System.Collections.IEnumerable

        Private _OutputAddInDictionary As New Dictionary(Of Type, MELVANIA.Output.V2.IOutputAddIn)

        ''' <summary>
        ''' Liefert ein OutputAddIn anhand des Types eines Outputs zurück.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal objOutput As MELVANIA.Output.IOutput) As MELVANIA.Output.V2.IOutputAddIn
            Get
                ' The key is the exact runtime type of the output; if no add-in registered that
                ' type, the dictionary throws KeyNotFoundException, so callers check Contains
                ' first.
                Return _OutputAddInDictionary.Item(objOutput.GetType)
            End Get
        End Property

        ''' <summary>
        ''' Liefert ein OutputAddIn anhand der AddIn-ID zurück.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal guidAddInID As Guid) As MELVANIA.Output.V2.IOutputAddIn
            Get
                ' Linear scan over the add-ins that returns Nothing when no ID matches.
                For Each objOutputAddIn As MELVANIA.Output.V2.IOutputAddIn In _OutputAddInDictionary.Values
                    If objOutputAddIn.ID.Equals(guidAddInID) Then
                        Return objOutputAddIn
                    End If
                Next
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _OutputAddInDictionary.Count
            End Get
        End Property

        Public Sub New()
        End Sub

        Public Sub Add(ByVal objOutputAddIn As MELVANIA.Output.V2.IOutputAddIn)
            ' Adding a second add-in with the same OutputType throws ArgumentException and keeps
            ' the first one in place.
            _OutputAddInDictionary.Add(objOutputAddIn.OutputType, objOutputAddIn)
        End Sub

        Public Function Contains(ByVal objOutput As MELVANIA.Output.IOutput) As Boolean
            Return _OutputAddInDictionary.ContainsKey(objOutput.GetType)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return _OutputAddInDictionary.Values.GetEnumerator
        End Function

    End Class

End Namespace
