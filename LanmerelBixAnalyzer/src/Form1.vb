' Holds Test, which exposes a two-dimensional Double array to XmlSerializer as a jagged array, and
' Form1, which opens a file chosen in a dialog through a BixppOpener and reports in Label1.
' Form1_Load must run before Button1 is clicked, since it creates the opener and wires both its
' BixppOpen event and the form's private TestEvent.
Imports Lanmerel.Bixpp
Imports System.Xml.Serialization


<XmlRoot()> _
Public Class Test

    ''' <summary>
    ''' Starts as 11 by 6, since VB array bounds are upper indices.
    ''' </summary>
    Private _d(10, 5) As Double

    <XmlIgnore()> _
    Public Property D() As Double(,)
        Get
            Return Me._d
        End Get
        Set(ByVal Value As Double(,))
            Me._d = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter copies the data row by row into a new jagged array. The setter takes its column
    ''' count from the first inner array.
    ''' </summary>
    Public Property DS() As Double()()
        Get
            Dim temp(Me._d.GetLength(0) - 1)() As Double
            Dim i, j As Integer
            For i = 0 To Me._d.GetLength(0) - 1
                ReDim temp(i)(Me._d.GetLength(1) - 1)
                For j = 0 To Me._d.GetLength(1) - 1
                    temp(i)(j) = Me._d(i, j)
                Next
            Next
            Return temp
        End Get
        Set(ByVal Value As Double()())
            Me._d = New Double(Value.Length - 1, Value(0).Length - 1) {}
            Dim i, j As Integer
            For i = 0 To Me._d.GetLength(0) - 1
                For j = 0 To Me._d.GetLength(1) - 1
                    Me._d(i, j) = Value(i)(j)
                Next
            Next
        End Set
    End Property

End Class

Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private dataItemRecordsCollection As New ArrayList

    Private bixppOpener As Lanmerel.Bixpp.BixppOpener

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim bixpp As Lanmerel.Bixpp.Schema20.BIX_pp
                ' Any failure from the dialog or the open lands in the Catch, which shows the
                ' message in Label1.
                bixpp = bixppOpener.Open(OpenFileDialog.FileName)
                Console.WriteLine(bixpp.Producer.Name)
            End If

        Catch ex As Exception

            Label1.Text = ex.Message
            Console.WriteLine(ex)

        End Try

    End Sub

    Private Sub BixppOpened(ByVal sender As Object, ByVal e As Lanmerel.Bixpp.BixppOpenEventArgs)

        Dim bixpp As Lanmerel.Bixpp.Schema20.BIX_pp = e.BIX_pp

        Label1.Text = bixpp.Producer.Name

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bixppOpener = New Lanmerel.Bixpp.BixppOpener
        AddHandler bixppOpener.BixppOpen, AddressOf BixppOpened
        AddHandler TestEvent, AddressOf TestEventHandler
        Console.WriteLine(True)

    End Sub

    Private Event TestEvent As TestEventEventHandler
    Private Delegate Sub TestEventEventHandler(ByVal sender As Object)

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The handler casts the sender to Button, so the event must be raised with a Button; here
        ' Label1 shows Button2's text.
        RaiseEvent TestEvent(Button2)
        ' Steps the bar until it reaches Maximum, yielding the rest of the time slice on each
        ' pass.
        While Me.ProgressBar1.Value < Me.ProgressBar1.Maximum
            Me.ProgressBar1.PerformStep()
            System.Threading.Thread.Sleep(0)
        End While
    End Sub

    Private Sub TestEventHandler(ByVal sender As Object)

        Me.Label1.Text = CType(sender, Button).Text

    End Sub
End Class
