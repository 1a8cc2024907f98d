Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Namespace MELVANIA.Core

''' <summary>
''' Предоставляет полезные методы для работы с элементами GDI+
''' </summary>
<LicenseProvider(GetType(Licensing2.LicenseKeyProvider))>
Public Class GDIHelper

	Shared Sub New()
		LicenseManager.Validate(GetType(GDIHelper))
	End Sub


	''' <summary>
	''' Возвращает прямоугольник, описанный для всех экранов, с учётом их позиции на рабочем столе
	''' </summary>
	Public Shared Function GetAllScreensBounds() As Rectangle

		Dim minX = 0
		Dim minY = 0
		Dim maxX = 0
		Dim maxY = 0

		For Each objScreen In Screen.AllScreens

			'Вычисляем минимальный Х
			If objScreen.Bounds.X < minX Then
				minX = objScreen.Bounds.X
			End If

			'Вычисляем минимальный Y
			If objScreen.Bounds.Y < minY Then
				minY = objScreen.Bounds.Y
			End If

			'Вычисляем максимальный Х
			If (objScreen.Bounds.X + objScreen.Bounds.Width) > maxX Then
				maxX = objScreen.Bounds.X + objScreen.Bounds.Width
			End If

			'Вычисляем максимальный Y
			If (objScreen.Bounds.Y + objScreen.Bounds.Height) > maxY Then
				maxY = (objScreen.Bounds.Y + objScreen.Bounds.Height)
			End If

		Next

		Return New Rectangle(minX, minY, maxX - minX, maxY - minY)

	End Function


	''' <summary>
	''' Возвращает абсолютный прямоугольник
	''' </summary>
	Public Shared Function GetAbsRect(ByVal objRect As Rectangle) As Rectangle

		'Абс координаты
		Dim absX, absY As Integer

		If objRect.Width < 0 Then
			absX = objRect.X + objRect.Width
		Else
			absX = objRect.X
		End If

		If objRect.Height < 0 Then
			absY = objRect.Y + objRect.Height
		Else
			absY = objRect.Y
		End If

		'Результат
		Return New Rectangle(absX, absY, Math.Abs(objRect.Width), Math.Abs(objRect.Height))

    End Function


    ''' <summary>
    ''' Безопасно расширяет путь пера, если размер не позволяет, то используется более грубый алгоритм
    ''' </summary>
    Public Shared Sub TryWidenPath(ByVal objPath As GraphicsPath, ByVal objPen As Pen)

        Try
            objPath.Widen(objPen)
        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Подбирает оптимальные размеры для изображения такие, чтобы они помещались в указанную область, сохраняя исходное соотношение сторон
    ''' </summary>
    Public Shared Function FitSize(ByVal objSize As Size, ByVal objMaxSize As Size) As Size

		Dim xSizeAccum As Double = objSize.Width / objMaxSize.Width
		Dim ySizeAccum As Double = objSize.Height / objMaxSize.Height

		Dim newWidth, newHeight As Integer

		If xSizeAccum > ySizeAccum Then
			newWidth = objMaxSize.Width
			newHeight = objSize.Height / xSizeAccum
		Else
			newWidth = objSize.Width / ySizeAccum
			newHeight = objMaxSize.Height
		End If

		'Проверки для совместимости с GDI+
		If newWidth < 1 Then newWidth = 1
		If newHeight < 1 Then newHeight = 1

		Return New Size(newWidth, newHeight)

	End Function


    ''' <summary>
    ''' Возвращает цвет с указанной прозрачностью
    ''' </summary>
    ''' <param name="objColor">Исходный цвет</param>
    ''' <param name="intTransparency">Уровень прозрачности. Задается в процентах. Меньше нуля=0, больше сотки=100</param>
    Public Shared Function GetColor(ByVal objColor As Color, ByVal intTransparency As Integer) As Color

        If intTransparency < 0 Then intTransparency = 0
        If intTransparency > 100 Then intTransparency = 100

        If intTransparency = 0 Then
            Return objColor
        End If

        Dim transValue As Integer = 255 - CInt(2.55 * intTransparency)

        Return Color.FromArgb(transValue, objColor)

    End Function


End Class

End Namespace
