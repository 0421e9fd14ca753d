' Partial Windows Forms class that declares a sales screen's layout panels, buttons, labels, a
' background worker and a serial port, plus fields for running totals, discounts and the current
' record IDs. The constructor builds the controls through InitializeComponent. Dispose releases
' the designer component container before handing off to the base form.
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class satisEkrani
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' Components are only disposed on an explicit Dispose call, never from the finalizer
            ' path where disposing is False. The check also covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to one of
    ''' these fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents grp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents satisPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents baslikPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents altToplamPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents iskontoToplami As System.Windows.Forms.Label
    Friend WithEvents odenen As System.Windows.Forms.Label
    Friend WithEvents kalan As System.Windows.Forms.Label
    Friend WithEvents sagPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents artir As System.Windows.Forms.Button
    Friend WithEvents eksilt As System.Windows.Forms.Button
    Friend WithEvents iptalBTN As System.Windows.Forms.Button
    Friend WithEvents iade As System.Windows.Forms.Button
    Friend WithEvents fiyatDegis As System.Windows.Forms.Button
    Friend WithEvents bol As System.Windows.Forms.Button
    Friend WithEvents tgrp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ugrp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tuslarAna As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tuslar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents adetClear As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents temizle As System.Windows.Forms.Button
    Friend WithEvents iptal_adisyon As System.Windows.Forms.Button
    Friend WithEvents mutfaga_Yazdir As System.Windows.Forms.Button
    Friend WithEvents adisyon_Yazdir As System.Windows.Forms.Button
    Friend WithEvents notSec As System.Windows.Forms.Button
    Friend WithEvents panelmusterigarson As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BGWR_ReadBuffer As System.ComponentModel.BackgroundWorker
    Friend WithEvents terazi As System.IO.Ports.SerialPort
    Friend WithEvents ikram As System.Windows.Forms.Button
    Friend WithEvents fiyatsec As System.Windows.Forms.Button
    Friend WithEvents toplam As System.Windows.Forms.Label
    Friend WithEvents sayiTutarpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents hangiSandalyeBTN As System.Windows.Forms.Button
    Friend WithEvents grupsec As System.Windows.Forms.Button


    Dim HS As New Hashtable
    Dim bl As New bsn
    Dim hata As New Errorr
    Public teraziMiktar As Double
    Public _ID As Integer = 0
    Public _ANA_FIS_ID As Integer = 0
    ''' <summary>
    ''' With Option Strict off, Date.Now is implicitly turned into a culture-formatted string. It is
    ''' captured once when the form is constructed and does not refresh afterwards.
    ''' </summary>
    Dim _Tarih As String = Date.Now
    Dim _okunan_barkod As String
    Dim AdetText As String

    ''' <summary>
    ''' All four totals start at zero for each new form instance. The paid and remaining totals are
    ''' Public, so code outside this form can read or set them.
    ''' </summary>
    Dim D_urunler_toplam As Double = 0
    Dim D_urunler_iskonto_toplam As Double = 0
    Public D_urunler_odenen_toplam As Double = 0
    Public D_urunler_kalan_toplam As Double = 0


    Dim _urunIndirimleri As Double = 0 'urunlerin indirimlerinin toplamı
    Dim _altIndirimler As Double = 0 'alt skonto indirimi + ürünler indirimi
    Dim _altPromasyon_Indirimi As Double = 0
    Dim Hesaplanan_altIndirimler As Double = 0 'hesaplanmış alt indirimler
    Public _GeciciIndirim As Double = 0 'indirim bitmeden hesaplanan indirimler


    Dim fis_barkod_sayi As New Hashtable

    Public _iptal_sebebi As String = ""

    ''' <summary>
    ''' Field initializers such as HS, bl and hata run before this body, so they already exist when
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
