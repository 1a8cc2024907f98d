Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.IO

Namespace MELVANIA.Core

''' <summary>
''' Предоставляет полезные методы для работы с изображениями
''' </summary>
<LicenseProvider(GetType(Licensing2.LicenseKeyProvider))>
Public Class ImageHelper

	Shared Sub New()
		LicenseManager.Validate(GetType(ImageHelper))
	End Sub


	''' <summary>
	''' Возвразает изображение, являющее частью другого изображения
	''' </summary>
	''' <param name="objSourceImage">Исходное изображение</param>
	''' <param name="objAreaRectangle">Прямоугольник, являющийся областью исходного изображения</param>
	Public Shared Function GetImageArea(ByVal objSourceImage As Image, ByVal objAreaRectangle As Rectangle) As Image

		Dim objNewImage As Bitmap = New Bitmap(objAreaRectangle.Width, objAreaRectangle.Height, PixelFormat.Format32bppPArgb)

		Using objGraphics = Graphics.FromImage(objNewImage)
			objGraphics.DrawImage(objSourceImage, New Rectangle(0, 0, objNewImage.Width, objNewImage.Height), objAreaRectangle, GraphicsUnit.Pixel)
		End Using

		Return objNewImage

	End Function


    ''' <summary>
    ''' Преобразует изображение в строку
    ''' </summary>
    Public Shared Function ImageToBase64(ByVal objImage As Image, ByVal objFormat As ImageFormat) As String

        Using objMemoryStream As New System.IO.MemoryStream
            objImage.Save(objMemoryStream, objFormat)
            Dim bytImage As Byte() = objMemoryStream.ToArray
            Return Convert.ToBase64String(bytImage)
        End Using

    End Function


    ''' <summary>
    ''' Преобразует строку в изображение
    ''' </summary>
    Public Shared Function Base64ToImage(ByVal strBase64 As String) As Image

        Dim bytImage As Byte() = Convert.FromBase64String(strBase64)
        ' The image reads from its stream for as long as it lives, so the stream stays open.
        Dim objMemoryStream As New System.IO.MemoryStream(bytImage)
        Return Image.FromStream(objMemoryStream)

    End Function


    ''' <summary>
    ''' Размещает изображение в пространстве нужных размеров
    ''' </summary>
    ''' <param name="objImage">Изображение для размещения - будет искажено, в соответствии с исходными пропорциями этого изображения</param>
    ''' <param name="objMaxSize">Размер пространства</param>
    Public Shared Function FitImage(ByVal objImage As Image, ByVal objMaxSize As Size) As Image

        'Уменьшаем изображение до вписания в пространство области
		Dim newSize = GDIHelper.FitSize(objImage.Size, objMaxSize)

		Using objFittedBitmap As New Bitmap(objImage, newSize.Width, newSize.Height)

			Dim objBitmap As New Bitmap(objMaxSize.Width, objMaxSize.Height, PixelFormat.Format32bppPArgb)
			Using objG As Graphics = Graphics.FromImage(objBitmap)

				objG.FillRectangle(Brushes.Transparent, 0, 0, objMaxSize.Width, objMaxSize.Height)
				objG.DrawImage(objFittedBitmap, CInt(objMaxSize.Width / 2 - objFittedBitmap.Width / 2), CInt(objMaxSize.Height / 2 - objFittedBitmap.Height / 2))

			End Using

			Return objBitmap

		End Using
	End Function


    ''' <summary>
    ''' Сохраняет изображение в файл
    ''' </summary>
    ''' <param name="objImage">Изображение для сохранения. При этом размер сохраненного в файл изображения будет таким же, как размер входного изображения</param>
    ''' <param name="strFile">Файл, куда будет сохранено изображение</param>
    ''' <param name="intImageFormat">Формат, в котором будет сохранено изображение</param>
    Public Shared Sub SaveImageToFile(ByVal objImage As Image, ByVal strFile As String, ByVal intImageFormat As enumImageFormat)

        SaveImageToFile(objImage, strFile, intImageFormat, 100)

    End Sub


    ''' <summary>
    ''' Сохраняет изображение в файл, указывая формат и уровень сжатия
    ''' </summary>
    ''' <param name="objImage">Изображение для сохранения. При этом размер сохраненного в файл изображения будет таким же, как размер входного изображения</param>
    ''' <param name="strFile">Файл, куда будет сохранено изображение</param>
    ''' <param name="intImageFormat">Формат, в котором будет сохранено изображение</param>
    ''' <param name="intImageQuality">Качество изображения, только для JPEG. От 0 до 100</param>
    Public Shared Sub SaveImageToFile(ByVal objImage As Image, ByVal strFile As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer)

        Using objFIleStream As New FileStream(strFile, IO.FileMode.Create)

            SaveImageToStream(objImage, intImageFormat, intImageQuality, objFIleStream)

        End Using

	End Sub


	''' <summary>
	''' Сохраняет изображение в стрим выбранного формата
	''' </summary>
	''' <param name="objImage">Изображение</param>
	''' <param name="intImageFormat">Формат изображения</param>
	''' <param name="intImageQuality">Качество изображения - только для JPEG</param>
	''' <param name="objStream">Стрим, в ктоорый будет сохранено изображение</param>
	Public Shared Sub SaveImageToStream(ByVal objImage As Image, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer, ByVal objStream As Stream)

		'Сохраняем файл
		Select Case intImageFormat

			Case enumImageFormat.Png
				objImage.Save(objStream, ImageFormat.Png)

			Case enumImageFormat.Jpeg
				Dim objEncParams As New EncoderParameters(1)
				objEncParams.Param(0) = New EncoderParameter(Encoder.Quality, intImageQuality)
				Dim objImageCodecInfo = GetEncoderInfo(ImageFormat.Jpeg)
				objImage.Save(objStream, objImageCodecInfo, objEncParams)

			Case enumImageFormat.Gif
				objImage.Save(objStream, ImageFormat.Gif)

			Case enumImageFormat.Bmp
				objImage.Save(objStream, ImageFormat.Bmp)

			Case Else
				Throw New InvalidValueException(intImageFormat)

		End Select

	End Sub


    ''' <summary>
    ''' Возвращает кодировщик для конкретного формата картинки
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal objFormat As ImageFormat) As ImageCodecInfo

        Dim objInstalledImageEncoders() As ImageCodecInfo = ImageCodecInfo.GetImageEncoders
        Dim objImageEncoder As ImageCodecInfo
        Dim intIndex As Integer

        For intIndex = 0 To objInstalledImageEncoders.Length - 1
            objImageEncoder = objInstalledImageEncoders(intIndex)
            If objImageEncoder.FormatID = objFormat.Guid Then
                Return objImageEncoder
            End If
        Next

        Return Nothing

    End Function


    ''' <summary>
    ''' Загружает изображение из файла
    ''' </summary>
    ''' <param name="strFile">Файл, содержащий изображение</param>
    ''' <returns>Изображение, загруженное из файла</returns>
    Public Shared Function LoadImageFromFile(ByVal strFile As String) As Image

        Using objFIleStream As New FileStream(strFile, FileMode.Open, FileAccess.Read)

            Using objImage = Image.FromStream(objFIleStream)

                Dim objBitmap As New Bitmap(objImage.Width, objImage.Height, PixelFormat.Format32bppPArgb)
                Using objGraphics = Graphics.FromImage(objBitmap)
                    objGraphics.DrawImage(objImage, 0, 0, objImage.Width, objImage.Height)
                End Using

                Return objBitmap

            End Using

        End Using

    End Function


    ''' <summary>
    ''' Возвращает пустое изображение с прозрачным фоном заданного размера
    ''' </summary>
    Public Shared Function GetEmptyImage(ByVal objSize As Size) As Image

        Return New Bitmap(objSize.Width, objSize.Height, PixelFormat.Format32bppPArgb)

	End Function


	''' <summary>
	''' Размывает указанную область изображения
	''' </summary>
	''' <param name="objImage">Изображение, область которого нужно размыть</param>
	''' <param name="objRectangle">Область изображения, которую нужно размыть</param>
	''' <param name="intLevel">Уровень размытия. 1 - Минимальный. 2 - чуть больше. 10 - очень сильно размытый. Больше 10 - аккуратное размытие не получится. Хорошее значение вам подскажет опыт, все зависит от картинки.</param>
	Public Shared Function Blur(objImage As Image, objRectangle As Rectangle, intLevel As Integer) As Image

		'Матрица размытия: все члены равны 1, центральный - уровню размытия, делитель - сумме всех членов

		Dim objMatrix As New ConvolutionKernel
		objMatrix.Fill(1)
		objMatrix(4) = intLevel
		objMatrix.Divisor = intLevel + 8

		'Размываем
		Dim objSourceBitmap = New Bitmap(objImage)
		ApplyMatrix(objSourceBitmap, objRectangle, objMatrix)

		Return objSourceBitmap

	End Function


	''' <summary>
	''' Делает ЧБ указанную область указанного изображения
	''' </summary>
	''' <param name="objImage">Изображение, область которого нужно сделать ЧБ</param>
	''' <param name="objRectangle">Область изображения, которую нужно сделать ЧБ</param>
	Public Shared Function Grayscale(objImage As Image, objRectangle As Rectangle) As Image

		Using objBitmap As New Bitmap(objRectangle.Width, objRectangle.Height, PixelFormat.Format32bppArgb)

			'Перерисовываем в 32bit картинку, чтобы она точно была 32-битная
			Using objTargetGraphics As Graphics = Graphics.FromImage(objBitmap)
				objTargetGraphics.DrawImage(objImage, New Rectangle(0, 0, objBitmap.Width, objBitmap.Height), objRectangle, GraphicsUnit.Pixel)
			End Using

			'Делаем картинку ЧБ
			Dim objBitmapData = objBitmap.LockBits(New Rectangle(0, 0, objBitmap.Width, objBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)

			Dim objScanPtr As IntPtr = objBitmapData.Scan0
			Dim intValues(objBitmap.Width * objBitmap.Height - 1) As Integer

			'Получаем байты и RGB-компонентами
			Marshal.Copy(objScanPtr, intValues, 0, intValues.Length)

			Dim alpha As Integer
			Dim red As Integer
			Dim green As Integer
			Dim blue As Integer
			Dim pixLen As Integer = intValues.Length
			Dim pix As Integer

			For pix = 0 To pixLen - 1
				alpha = (intValues(pix) >> 24) And 255
				red = (intValues(pix) >> 16) And 255
				green = (intValues(pix) >> 8) And 255
				blue = intValues(pix) And 255

				Dim gray As Integer = Convert.ToInt32(0.299 * red + 0.587 * green + 0.114 * blue)
				intValues(pix) = CInt(alpha << 24) Or (gray << 16) Or (gray << 8) Or gray
			Next pix

			'Рекопируем
			Marshal.Copy(intValues, 0, objScanPtr, intValues.Length)
			objBitmap.UnlockBits(objBitmapData)

			'Переносим изменения на оригинальную картинку
			Dim objNewImage = New Bitmap(objImage)
			Using objTargetGraphics As Graphics = Graphics.FromImage(objNewImage)
				objTargetGraphics.DrawImage(objBitmap, objRectangle, New Rectangle(0, 0, objBitmap.Width, objBitmap.Height), GraphicsUnit.Pixel)
			End Using

			Return objNewImage

		End Using
	End Function


	''' <summary>
	''' Отражает указанную область указанного изображения вертикально
	''' </summary>
	''' <param name="objImage">Изображение, область которого нужно отразить</param>
	''' <param name="objRectangle">Область изображения, которую нужно отразить относительно вертикали</param>
	Public Shared Function FlipVerticaly(objImage As Image, objRectangle As Rectangle) As Image

		Dim objNewImage As New Bitmap(objImage)

		Using objBitmap As New Bitmap(objRectangle.Width, objRectangle.Height)

			Using objTargetGraphics As Graphics = Graphics.FromImage(objBitmap)
				objTargetGraphics.DrawImage(objImage, {New Point(0, objBitmap.Height), New Point(objBitmap.Width, objBitmap.Height), New Point(0, 0)}, objRectangle, GraphicsUnit.Pixel)
			End Using

			Using objTargetGraphics As Graphics = Graphics.FromImage(objNewImage)
				objTargetGraphics.DrawImage(objImage, 0, 0)
				objTargetGraphics.DrawImage(objBitmap, objRectangle, New Rectangle(0, 0, objBitmap.Width, objBitmap.Height), GraphicsUnit.Pixel)
			End Using

			Return objNewImage

		End Using

	End Function


    ''' <summary>
    ''' Отражает указанную область указанного изображения горизонтально
    ''' </summary>
    ''' <param name="objImage">Изображение, область которого нужно отразить</param>
    ''' <param name="objRectangle">Область изображения, которую нужно отразить относительно горизонтали</param>
    Public Shared Function FlipHorizontaly(objImage As Image, objRectangle As Rectangle) As Image

		Dim objNewImage As New Bitmap(objImage)

		Using objBitmap As New Bitmap(objRectangle.Width, objRectangle.Height)

			Using objTargetGraphics As Graphics = Graphics.FromImage(objBitmap)
				objTargetGraphics.DrawImage(objImage, {New Point(objBitmap.Width, 0), New Point(0, 0), New Point(objBitmap.Width, objBitmap.Height)}, objRectangle, GraphicsUnit.Pixel)
			End Using

			Using objTargetGraphics As Graphics = Graphics.FromImage(objNewImage)
				objTargetGraphics.DrawImage(objImage, 0, 0)
				objTargetGraphics.DrawImage(objBitmap, objRectangle, New Rectangle(0, 0, objBitmap.Width, objBitmap.Height), GraphicsUnit.Pixel)
			End Using

			Return objNewImage

		End Using

	End Function


    ''' <summary>
    ''' Применяет к определенному фрагменту изображения матрицу
    ''' </summary>
    ''' <param name="bmpImage">Изображение, область которого нужно пообрабатывать</param>
    ''' <param name="objRectangle">Область изображения, на которую нужно применить указанную матрицу</param>
    ''' <param name="objMatrix">Матрица 3 на 3, применяемая к каждой точке области</param>
    Private Shared Function ApplyMatrix(ByVal bmpImage As Bitmap, ByVal objRectangle As Rectangle, ByVal objMatrix As ConvolutionKernel) As Boolean

		'Если делитель - 0, то ничего не делаем
		If objMatrix.Divisor = 0 Then Return True

		Dim objSourceImage As Bitmap = bmpImage.Clone

		Dim bmData As BitmapData = bmpImage.LockBits(New Rectangle(0, 0, bmpImage.Width, bmpImage.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
		Dim targetDt As BitmapData = objSourceImage.LockBits(New Rectangle(0, 0, objSourceImage.Width, objSourceImage.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
		Try
			Dim bmpPtr As IntPtr = bmData.Scan0
			Dim resultPtr As IntPtr = targetDt.Scan0
			Dim intValues(bmpImage.Width * bmpImage.Height - 1) As Integer
			Dim resultValues(bmpImage.Width * bmpImage.Height - 1) As Integer


			'Понеслась
			Dim arrSum(3) As Single
			Dim bias As Single = objMatrix.Offset / 9
			Dim factor As Single
			Dim targetPos As Integer

			'Копируем значения цветовых каналов
			Marshal.Copy(bmpPtr, intValues, 0, intValues.Length)
			Marshal.Copy(resultPtr, resultValues, 0, resultValues.Length)

			For offY As Integer = objRectangle.Y + 1 To objRectangle.Y + objRectangle.Height - 2

				For offX As Integer = objRectangle.X + 1 To objRectangle.X + objRectangle.Width - 2

					'Получаем сумму цветовых каналов, помноженную на соответствующий пиксель матрицы
					'Смещаем kernelY на -1 - чтобы это начало
					For kernelY As Integer = -1 To 1

						'Смещаем kernelX на -1 - чтобы это начало
						For kernelX As Integer = -1 To 1

							'Позиция пикселя в массиве
							targetPos = (offY + kernelY) * bmpImage.Width + offX + kernelX

							'Получаем фактор
							factor = objMatrix.Kernel(CInt((kernelY + 1) * 3 + (kernelX + 1))) / objMatrix.Divisor

							'Складываем каналы
							arrSum(1) += ((resultValues(targetPos) >> 16) And 255) * factor + bias
							arrSum(2) += ((resultValues(targetPos) >> 8) And 255) * factor + bias
							arrSum(3) += (resultValues(targetPos) And 255) * factor + bias

						Next

					Next

					'Проверяем условия переполнения и корректируем
					For iCount As Integer = 0 To 3
						If arrSum(iCount) > 255 Then arrSum(iCount) = 255
						If arrSum(iCount) < 0 Then arrSum(iCount) = 0
					Next

					intValues(offY * bmpImage.Width + offX) = CInt((255) << 24) Or (CInt(arrSum(1)) << 16) Or (CInt(arrSum(2)) << 8) Or (CInt(arrSum(3)))

					'Обнуляем
					Array.Clear(arrSum, 0, 4)

				Next
			Next

			'Рекопируем
			Marshal.Copy(intValues, 0, bmpPtr, intValues.Length)
		Finally
			bmpImage.UnlockBits(bmData)
			objSourceImage.UnlockBits(targetDt)
			objSourceImage.Dispose()
		End Try

		Return True

    End Function


    ''' <summary>
    ''' Матрица 3 на 3 для обработки изображения
    ''' </summary>
    <LicenseProvider(GetType(Licensing2.LicenseKeyProvider))>
    Private Class ConvolutionKernel

        ''' <summary>
        ''' Делитель - элемент матрицы, на который делятся все элементы после того как с ними произведено действие
        ''' </summary>
        Public Property Divisor As Integer = 1

        ''' <summary>
        ''' Смещение, добавляемое к каждому члену матрицы
        ''' </summary>
        Public Property Offset As Integer = 0

        ''' <summary>
        ''' Массив чисел на которые умножаются точки изображения
        ''' </summary>
        Private arrKernel() As Integer = New Integer(8) {}


        Shared Sub New()
            LicenseManager.Validate(GetType(ConvolutionKernel))
        End Sub


        ''' <summary>
        ''' Создает базовую матрицу 3 на 3
        ''' </summary>
        Public Sub New()

            For intI = 0 To 8
                arrKernel(intI) = 0
                arrKernel(4) = 1
            Next

        End Sub


        ''' <summary>
        ''' Массив чисел на которые умножаются точки изображения
        ''' </summary>
        Public ReadOnly Property Kernel As Integer()
            Get
                Return arrKernel
            End Get
        End Property


        ''' <summary>
        ''' Задает всем членам матрицы указанное значение
        ''' </summary>
        ''' <param name="intValue">Значение членов матрицы</param>
        Public Sub Fill(ByVal intValue As Integer)

			For intI = 0 To 8
				arrKernel(intI) = intValue
			Next

		End Sub


		''' <summary>
		''' Возвращает темент с указанным индексом
		''' </summary>
		Default Public Property Item(ByVal intIndex As Integer) As Integer
			Get
				Return arrKernel(intIndex)
			End Get
			Set(ByVal Value As Integer)
				arrKernel(intIndex) = Value
			End Set
		End Property


	End Class

End Class

End Namespace
