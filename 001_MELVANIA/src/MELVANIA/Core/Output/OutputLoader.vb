' Builds, once per process, the list of output add-ins. It loads a fixed set of assemblies next to
' the entry assembly plus every DLL in the subfolders of the per-user plugin folder. It then
' creates each exported type that implements either the older or the V2 add-in interface. Older
' add-ins are wrapped in CompatibilityOutputAddIn, so the list holds only V2 add-ins. The wrapper
' passes the V2 members on to the wrapped add-in and turns its Cancel-flag results into Nothing.
Imports System.IO

Namespace MELVANIA.Core.Output

	Public Class OutputLoader

		''' <summary>
		''' Cached result shared by all callers, which stays Nothing until the first GetAddInList
		''' call fills it.
		''' </summary>
		Private Shared _AddInList As OutputAddInList
		Private Shared _SyncObject As New Object

		Public Shared Function GetAddInList() As OutputAddInList

			' The lock lets concurrent first calls scan the assemblies only once, and later calls
			' return the stored list without loading anything. An empty result is cached as well,
			' so plugins added afterwards are not seen during this process.
			SyncLock _SyncObject
				If IsNothing(_AddInList) Then

					_AddInList = New OutputAddInList

					Dim listFiles As New List(Of String)

					'find in plugin directory in ApplicationPath
					Dim strPluginPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location)
					listFiles.Add(strPluginPath & "\BS.Output.dll")
					listFiles.Add(strPluginPath & "\BS.OutputFTP.dll")   ' ftp
					listFiles.Add(strPluginPath & "\BS.OutputDB.dll")    ' schreiben in db
                    listFiles.Add(strPluginPath & "\BS.OutputSMTP.dll")      ' send email
                    listFiles.Add(strPluginPath & "\BS.OutputGoogle.dll")    ' google drive
                    listFiles.Add(strPluginPath & "\BS.OutputClipboard.dll") ' clipboard
                    listFiles.Add(strPluginPath & "\BS.OutputDelete.dll")    ' delete file
                    listFiles.Add(strPluginPath & "\BS.OutputCopyPath.dll")  ' copy filename to clipboard
                    listFiles.Add(strPluginPath & "\BS.OutputPrint.dll")     ' print directly
                    listFiles.Add(strPluginPath & "\BS.OutputExtra.dll")

					'find in local appdata for every user (do not need to be run in admin mode on vista or winxp)
					Dim strAppData As String = ApplicationHelper.AppDataPath & "Plugins\"
					' Only direct subfolders of the plugin folder are searched; DLLs lying in the
					' folder itself or deeper down are not included.
					If IO.Directory.Exists(strAppData) Then
						For Each strDir As String In IO.Directory.GetDirectories(strAppData)
							listFiles.AddRange(IO.Directory.GetFiles(strDir, "*.dll"))
						Next
					End If

					For Each strFile As String In listFiles

						Dim objAssembly As System.Reflection.Assembly = Nothing

						' A missing or unloadable file throws here; the exception is discarded and
						' the file is skipped, so the fixed list may name files that do not exist.
						Try
							objAssembly = System.Reflection.Assembly.LoadFile(strFile)
						Catch ex As Exception
						End Try

						If Not IsNothing(objAssembly) Then

							Try

								For Each objType As Type In objAssembly.GetExportedTypes

									' GetInterface matches the full interface name while ignoring
									' case, and open generic types are skipped because
									' CreateInstance cannot build them.
									If Not IsNothing(objType.GetInterface(GetType(MELVANIA.Output.IOutputAddIn).ToString, True)) AndAlso _
									   Not objType.ContainsGenericParameters Then

										Dim objOutputAddIn As MELVANIA.Output.IOutputAddIn = CType(objAssembly.CreateInstance(objType.FullName), MELVANIA.Output.IOutputAddIn)

										' Add-ins whose OutputType is an interface are left out,
										' because the list keys outputs by their concrete runtime
										' type.
										If objOutputAddIn.OutputType.IsInterface = False Then
											_AddInList.Add(New CompatibilityOutputAddIn(objOutputAddIn))
										End If

									End If

									' The wrapper implements the V2 interface too but has no
									' parameterless constructor, so creating it by name here would
									' fail.
									If Not IsNothing(objType.GetInterface(GetType(MELVANIA.Output.V2.IOutputAddIn).ToString, True)) AndAlso _
									   Not objType.Equals(GetType(CompatibilityOutputAddIn)) AndAlso _
									   Not objType.ContainsGenericParameters Then

										Dim objOutputAddIn As MELVANIA.Output.V2.IOutputAddIn = CType(objAssembly.CreateInstance(objType.FullName), MELVANIA.Output.V2.IOutputAddIn)

										If objOutputAddIn.OutputType.IsInterface = False Then
											' A type implementing both interfaces would be added
											' twice under the same OutputType, and the second Add
											' throws. Like any exception in this loop, it ends the
											' scan of the current assembly, is logged, and loading
											' continues with the next file.
											_AddInList.Add(objOutputAddIn)
										End If

									End If

								Next

							Catch ex As Exception
								Core.LogHelper.WriteLog(ex)
							End Try

						End If

					Next

				End If
			End SyncLock

			Return _AddInList

		End Function

    End Class

    ''' <summary>
    ''' Adapts an older add-in to the V2 interface, and most members pass straight through to the
    ''' wrapped object.
    ''' </summary>
    Public Class CompatibilityOutputAddIn
        Implements MELVANIA.Output.V2.IOutputAddIn

        Private _IOutputAddIn As MELVANIA.Output.IOutputAddIn
        Private _Description As String

        Public Sub New(objOutputAddIn As MELVANIA.Output.IOutputAddIn)
            _IOutputAddIn = objOutputAddIn
            ' The description is a localized text with the add-in's name inserted at its format
            ' placeholder.
            _Description = String.Format(LanguageRecources.Instance.GetText("OUTPUT_TYPE_WRAPPED"), objOutputAddIn.Name)
        End Sub

        Public ReadOnly Property ID As Guid Implements MELVANIA.Output.V2.IOutputAddIn.ID
            Get
                Return _IOutputAddIn.ID
            End Get
        End Property

        Public ReadOnly Property Name As String Implements MELVANIA.Output.V2.IOutputAddIn.Name
            Get
                Return _IOutputAddIn.Name
            End Get
        End Property

        Public ReadOnly Property Description As String Implements MELVANIA.Output.V2.IOutputAddIn.Description
            Get
                Return _Description
            End Get
        End Property

        Public ReadOnly Property Category As MELVANIA.Output.OutputCategory Implements MELVANIA.Output.V2.IOutputAddIn.Category
            Get
                Return _IOutputAddIn.Category
            End Get
        End Property

        Public ReadOnly Property GroupName As String Implements MELVANIA.Output.V2.IOutputAddIn.GroupName
            Get
                ' The older interface has no group name, so the add-in's name serves as its group.
                Return Me.Name
            End Get
        End Property

        Public ReadOnly Property Editable As Boolean Implements MELVANIA.Output.V2.IOutputAddIn.Editable
            Get
                Return _IOutputAddIn.Editable
            End Get
        End Property

        Public ReadOnly Property OutputType As Type Implements MELVANIA.Output.V2.IOutputAddIn.OutputType
            Get
                Return _IOutputAddIn.OutputType
            End Get
        End Property

        ' Liefert ein 16x16 Bild zum OutputAddIn zurueck.
        ReadOnly Property Image16x16 As System.Drawing.Image Implements MELVANIA.Output.V2.IOutputAddIn.Image16x16
            Get
                Return _IOutputAddIn.Image16x16
            End Get
        End Property

        ReadOnly Property Image64x32 As System.Drawing.Image Implements MELVANIA.Output.V2.IOutputAddIn.Image64x32
            Get
                Return _IOutputAddIn.Image64x32
            End Get
        End Property

        ReadOnly Property MultiInstancePossible As Boolean Implements MELVANIA.Output.V2.IOutputAddIn.MultiInstancePossible
            Get
                Return _IOutputAddIn.MultiInstancePossible
            End Get
        End Property

        Public Function CreateOutput(Owner As System.Windows.Forms.IWin32Window) As MELVANIA.Output.IOutput Implements MELVANIA.Output.V2.IOutputAddIn.CreateOutput
            Dim Cancel As Boolean = False
            ' The older CreateOutput reports cancellation through its ByRef flag, and here a
            ' cancelled call becomes a Nothing result.
            Dim objOutput As MELVANIA.Output.IOutput = _IOutputAddIn.CreateOutput(Owner, Cancel)
            If Cancel Then
                Return Nothing
            Else
                Return objOutput
            End If
        End Function

        Public Function EditOutput(Owner As System.Windows.Forms.IWin32Window, Output As MELVANIA.Output.IOutput) As MELVANIA.Output.IOutput Implements MELVANIA.Output.V2.IOutputAddIn.EditOutput
            Dim Cancel As Boolean = False
            ' Uses the same Cancel handling as CreateOutput; in the older signature the output
            ' argument comes last.
            Dim objOutput As MELVANIA.Output.IOutput = _IOutputAddIn.EditOutput(Owner, Cancel, Output)
            If Cancel Then
                Return Nothing
            Else
                Return objOutput
            End If
        End Function

        Public Function DeserializeOutput(objOutputValues As MELVANIA.Output.OutputValueCollection) As MELVANIA.Output.IOutput Implements MELVANIA.Output.V2.IOutputAddIn.DeserializeOutput
            Return _IOutputAddIn.DeserializeOutput(objOutputValues)
        End Function

        Public Function SerializeOutput(objOutput As MELVANIA.Output.IOutput) As MELVANIA.Output.OutputValueCollection Implements MELVANIA.Output.V2.IOutputAddIn.SerializeOutput
            Return _IOutputAddIn.SerializeOutput(objOutput)
        End Function

        Public Function GetSendOptions(Owner As System.Windows.Forms.IWin32Window, Output As MELVANIA.Output.IOutput, ImageData As MELVANIA.Output.ImageData, ByRef Cancel As Boolean) As MELVANIA.Output.IOutputSendOptions Implements MELVANIA.Output.V2.IOutputAddIn.GetSendOptions
            ' ImageData is not passed on, and Cancel flows back to the caller through the ByRef
            ' parameter.
            Return _IOutputAddIn.GetSendOptions(Owner, Cancel, Output)
        End Function

        Public Sub SendAsync(Output As MELVANIA.Output.IOutput, ImageData As MELVANIA.Output.ImageData, SendOptions As MELVANIA.Output.IOutputSendOptions, SendResult As MELVANIA.Output.SendResult) Implements MELVANIA.Output.V2.IOutputAddIn.SendAsync
            ' Only the Image of ImageData reaches the older add-in.
            _IOutputAddIn.SendImageAsync(Output, ImageData.Image, SendOptions, SendResult)
        End Sub

    End Class

End Namespace
