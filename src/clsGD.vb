''' <summary>
''' One row of the list tab (dgvChannels): the time, then the value of each channel 0..35.
''' The grid makes its columns from these properties, in this order.
''' </summary>
Public Class clsGD
    Public Property Time As String
    ''' <summary>
    ''' CH0 to CH31 keep the constructor's numbering, so for example v7 is stored in CH7.
    ''' </summary>
    Public Property CH0 As String
    Public Property CH1 As String
    Public Property CH2 As String
    Public Property CH3 As String
    Public Property CH4 As String
    Public Property CH5 As String
    Public Property CH6 As String
    Public Property CH7 As String
    Public Property CH8 As String
    Public Property CH9 As String
    Public Property CH10 As String
    Public Property CH11 As String
    Public Property CH12 As String
    Public Property CH13 As String
    Public Property CH14 As String
    Public Property CH15 As String
    Public Property CH16 As String
    Public Property CH17 As String
    Public Property CH18 As String
    Public Property CH19 As String
    Public Property CH20 As String
    Public Property CH21 As String
    Public Property CH22 As String
    Public Property CH23 As String
    Public Property CH24 As String
    Public Property CH25 As String
    Public Property CH26 As String
    Public Property CH27 As String
    Public Property CH28 As String
    Public Property CH29 As String
    Public Property CH30 As String
    Public Property CH31 As String
    ''' <summary>
    ''' X0 to X3 hold channels 32 to 35. The index is the channel number minus 32, so channel 34
    ''' (v34) is stored in X2.
    ''' </summary>
    Public Property X0 As String
    Public Property X1 As String
    Public Property X2 As String
    Public Property X3 As String

    ''' <summary>
    ''' Arguments are positional: the time comes first, then exactly 36 values in channel order, 37
    ''' in all. Each value is stored as given, including Nothing, with no parsing or checking.
    ''' </summary>
    Public Sub New(ByVal time As String,
                   ByVal v0 As String, ByVal v1 As String, ByVal v2 As String, ByVal v3 As String, ByVal v4 As String, ByVal v5 As String,
                   ByVal v6 As String, ByVal v7 As String, ByVal v8 As String, ByVal v9 As String, ByVal v10 As String, ByVal v11 As String,
                   ByVal v12 As String, ByVal v13 As String, ByVal v14 As String, ByVal v15 As String, ByVal v16 As String, ByVal v17 As String,
                   ByVal v18 As String, ByVal v19 As String, ByVal v20 As String, ByVal v21 As String, ByVal v22 As String, ByVal v23 As String,
                   ByVal v24 As String, ByVal v25 As String, ByVal v26 As String, ByVal v27 As String, ByVal v28 As String, ByVal v29 As String,
                   ByVal v30 As String, ByVal v31 As String, ByVal v32 As String, ByVal v33 As String, ByVal v34 As String, ByVal v35 As String)
        ' Me. is needed because Visual Basic names are case-insensitive, so the parameter time
        ' hides the property Time inside this constructor.
        Me.Time = time
        CH0 = v0
        CH1 = v1
        CH2 = v2
        CH3 = v3
        CH4 = v4
        CH5 = v5
        CH6 = v6
        CH7 = v7
        CH8 = v8
        CH9 = v9
        CH10 = v10
        CH11 = v11
        CH12 = v12
        CH13 = v13
        CH14 = v14
        CH15 = v15
        CH16 = v16
        CH17 = v17
        CH18 = v18
        CH19 = v19
        CH20 = v20
        CH21 = v21
        CH22 = v22
        CH23 = v23
        CH24 = v24
        CH25 = v25
        CH26 = v26
        CH27 = v27
        CH28 = v28
        CH29 = v29
        CH30 = v30
        CH31 = v31
        ' The numbering shifts here: v32 to v35 fill X0 to X3, not CH32 to CH35.
        X0 = v32
        X1 = v33
        X2 = v34
        X3 = v35
    End Sub
End Class
