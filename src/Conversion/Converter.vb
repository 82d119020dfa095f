' Runs a multi-threaded conversion of the source bitmap into grids of characters and colors, with
' all state held in shared fields. Run sizes the result arrays and the progress step, then a
' starter thread copies the pixels and launches one ConversionThread per vertical strip. Each
' worker reports through closeThread; the call that finds the starter done and no worker left
' frees the pixel copy, sets progress to 1 and raises Finished on its own thread. Abort stops the
' starter and the workers and resets progress to NaN.
Imports System.Linq
Imports System.Threading
Imports System.Drawing

Namespace Conversion
Public Class Converter

    Friend Shared Event Finished()

    Private Shared src As Bitmap
    Private Shared mrgCount As Integer = 25
    Private Shared mrgRoot As Integer = 5
    Private Shared appliedMethods As New ConversionList
    Private Shared rWidth, rHeight As Integer
    Friend Shared charResult(,) As Char
    Friend Shared colorResult(,) As Color
    ''' <summary>
    ''' NaN means no run, or no worker started yet; from 0 up to below 1 means converting; 1 means
    ''' finished.
    ''' </summary>
    Friend Shared prg As Double = Double.NaN
    Friend Shared prgStep As Double
    Friend Shared threads As New List(Of ConversionThread)
    Private Shared starter As Thread

    Public Shared Property Source() As Bitmap
        Get
            Return src
        End Get
        Friend Set(ByVal value As Bitmap)
            If IsConverting Then Throw New InvalidOperationException("The source image cannot be changed during conversion.")
            src = value
        End Set
    End Property

    Public Shared Property MergeCount() As Integer
        Get
            Return mrgCount
        End Get
        Friend Set(ByVal value As Integer)
            If IsConverting Then Throw New InvalidOperationException("The number of pixels to be merged cannot be changed during conversion.")
            ' Squaring the rounded root rejects non-squares: 24 has root 4.9, rounded to 5,
            ' squared 25, so 24 is refused.
            If Math.Pow(CInt(Math.Pow(value, 0.5)), 2) <> value Then Throw New ArgumentException("The number of source pixels to be merged must be a square number!")
            mrgCount = value
            mrgRoot = Math.Pow(mrgCount, 0.5)
        End Set
    End Property

    Public Shared Property MergeCountRoot() As Integer
        Get
            Return mrgRoot
        End Get
        Friend Set(ByVal value As Integer)
            If IsConverting Then Throw New InvalidOperationException("The number of pixels to be merged cannot be changed during conversion.")
            Try
                ' The Double from Math.Pow overflows on narrowing to Integer past
                ' Integer.MaxValue, for example 50000 squared, and then neither field changes.
                mrgCount = Math.Pow(value, 2)
                mrgRoot = value
            Catch x As OverflowException
                Throw New ArgumentException("The desired value is too high!", "value", x)
            End Try
        End Set
    End Property

    Friend Shared ReadOnly Property AppliedConversions() As ConversionList
        Get
            Return appliedMethods
        End Get
    End Property

    Friend Shared Sub Abort()
        ' Read once: the starter clears the field itself when it is done.
        Dim s As Thread = starter
        If s IsNot Nothing Then
            s.Abort()
            s.Join()
        End If

        ' Aborted workers never reach closeThread, so each one is joined and removed here.
        Do Until threads.Count = 0
            With threads.First
                .Abort()
                .Join()

                SyncLock threads
                    threads.Remove(threads.First)
                End SyncLock
            End With
        Loop
        prg = Double.NaN
    End Sub

    Friend Shared Sub Run(ByVal threadCount As Integer)
        If (threadCount < 1) Then Throw New ArgumentException("threadCount must be higher than 0!", "threadCount", Nothing)
        If src Is Nothing Then Throw New InvalidOperationException("No source image selected!")
        ' CInt rounds to nearest with halves to even: width 1003 over root 5 is 200.6, which gives
        ' 201.
        rWidth = CInt(src.Width / mrgRoot)
        rHeight = CInt(src.Height / mrgRoot)
        ' These are VB upper bounds, so each array holds rWidth + 1 by rHeight + 1 entries.
        ReDim charResult(rWidth, rHeight)
        ReDim colorResult(rWidth, rHeight)
        ' One step per cell: 1000×1000 pixels with 25 merged make 40000 cells, each adding
        ' 0.99/40000.
        prgStep = 0.99 / ((src.Width * src.Height) / mrgCount)
        prg = Double.NaN

        starter = New Thread(AddressOf startThreads)
        ' Thread.Start passes the count as a single Object, which is why startThreads takes an
        ' Object parameter.
        starter.Start(threadCount)
    End Sub

    Friend Shared ReadOnly Property Progress() As Double
        Get
            Return prg
        End Get
    End Property

    Friend Shared ReadOnly Property IsConverting() As Boolean
        Get
            Return Not Double.IsNaN(prg) And (prg < 1)
        End Get
    End Property

    Friend Shared Sub closeThread(ByVal t As Conversion.ConversionThread)
        ' Workers end while the starter still adds others, so the list is changed under a lock.
        SyncLock threads
            If t IsNot Nothing Then threads.Remove(t)
            If starter Is Nothing AndAlso threads.Count = 0 Then
                ConversionThread.DeleteBytes()

                prg = 1
                RaiseEvent Finished()
            End If
        End SyncLock
    End Sub

    Private Shared Sub startThreads(ByVal count As Object)
        Try
            ' Always a multiple of mrgRoot, so strips begin on cell boundaries. Example: width
            ' 1000, 4 threads, 25 merged gives 50 cells times 5, so 250 px strips.
            Dim columnwidth As Integer = CInt(Math.Ceiling(src.Width / CInt(count) / mrgRoot)) * mrgRoot

            Dim c As ConversionThread

            ConversionThread.ReadBytes()

            For x As Integer = 0 To src.Width - 1 Step columnwidth
                ' The last strip is cut to fit: width 1003, 4 threads and root 5 give 255 px
                ' strips at 0, 255 and 510, and a 238 px strip at 765.
                If x + columnwidth > src.Width Then columnwidth = src.Width - x

                c = New ConversionThread(New Rectangle(x, 0, columnwidth, src.Height))
                SyncLock threads
                    threads.Add(c)
                End SyncLock
                ' Progress leaves NaN once the first worker is listed, and only then does
                ' IsConverting turn true.
                If Double.IsNaN(prg) Then prg = 0
                c.start()
            Next
        Catch x As ThreadAbortException
        End Try
        ' Cleared before closeThread so that call can finish the run if every worker has already
        ' ended. Both under the lock, so a worker ending in between cannot raise Finished too.
        SyncLock threads
            starter = Nothing
            closeThread(Nothing)
        End SyncLock
    End Sub

    Public Shared ReadOnly Property ResultSize() As Size
        Get
            Return New Size(rWidth, rHeight)
        End Get
    End Property

    Friend Shared ReadOnly Property Characters() As Char(,)
        Get
            Return charResult
        End Get
    End Property

    Friend Shared ReadOnly Property Colors() As Color(,)
        Get
            Return colorResult
        End Get
    End Property

End Class
End Namespace
