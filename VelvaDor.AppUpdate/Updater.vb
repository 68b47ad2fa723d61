Imports System.Xml
Imports System.IO
Imports System.Configuration.ConfigurationSettings

''' <summary>
''' Checks a remote XML update manifest for a version newer than the app's configured AppVersion and
''' offers it to the user. CheckUpdates loads the manifest, reads each Update entry's child values
''' by position and passes them to RequiresUpdate. RequiresUpdate compares versions through
''' UpdateVersionIsGreater and shows frmUpdateAvailable. The first entry the user accepts ends the
''' check with True.
''' </summary>
Public Class Updater
    ' The configuration's UpdateFileLoc, when present, points the check elsewhere.
    Private Shared UpdateFileLoc As String = If(AppSettings.Item("UpdateFileLoc"), "https://updates.example/appupdates/mortgagecalculator/updateconfig.xml")


    Public Shared Function CheckUpdates(ByVal path As String) As Boolean


        Try
            Dim mXmlDoc As New XmlDocument
            Dim mXmlNode As XmlNode
            Dim mXmlNodeList As XmlNodeList
            Dim mDateString, mVersionType, mRestartString, mUpdateVersion, mUpdateFileLocation As String

            mXmlDoc.Load(UpdateFileLoc)

            'Define the Nodelist
            mXmlNodeList = mXmlDoc.SelectNodes("/UpdatePlus/Update")
            For Each mXmlNode In mXmlNodeList
                ' Children are read by position: date, restart, version type, version, file
                ' location; an entry with fewer than five children, or an unparseable date, throws
                ' into the catch below.
                mDateString = mXmlNode.ChildNodes.Item(0).InnerText
                mRestartString = mXmlNode.ChildNodes.Item(1).InnerText
                mVersionType = mXmlNode.ChildNodes.Item(2).InnerText
                mUpdateVersion = mXmlNode.ChildNodes.Item(3).InnerText
                mUpdateFileLocation = mXmlNode.ChildNodes.Item(4).InnerText
                If RequiresUpdate(CDate(mDateString), mRestartString, mVersionType, mUpdateVersion, mUpdateFileLocation) Then
                    Return True
                End If
            Next


        Catch ex As Exception
            ' Any failure, not only a network one, reports here and falls through to False.
            MsgBox("No internet connection is available. Please check your internet connection and try again" & vbCrLf & vbCrLf & ex.ToString)
        End Try

        Return False

    End Function

    Public Shared Function RequiresUpdate(ByVal mDate As Date, ByVal mRestart As String, ByVal mUpdateType As String, ByVal mUpdateVersion As String, ByVal mUpdateFileLocation As String) As Boolean
        Dim mAppVersion As String = AppSettings.Item("AppVersion")

        If UpdateVersionIsGreater(mUpdateVersion, mAppVersion) Then
            Dim mfrmUpdateAvailable As New frmUpdateAvailable
            ' Swaps the "0.0.0" placeholder in the link text for the offered version.
            mfrmUpdateAvailable.LinkLabel1.Text = Replace(mfrmUpdateAvailable.LinkLabel1.Text, "0.0.0", mUpdateVersion)
            mfrmUpdateAvailable.UpdateFileLocation = mUpdateFileLocation
            ' Any result other than OK declines, so CheckUpdates moves on to the next entry.
            If mfrmUpdateAvailable.ShowDialog = DialogResult.OK Then
                Return True
            End If
        End If

        Return False
    End Function

    Public Shared Function UpdateVersionIsGreater(ByVal UpdateVersion As String, ByVal AppVersion As String) As Boolean

        ' Components compare numerically, so "1.2.10" is greater than "1.2.9"; a malformed or
        ' missing version string throws.
        Dim mUpdateVersion As Version = New Version(UpdateVersion)
        Dim mAppVersion As Version = New Version(AppVersion)

        If mUpdateVersion > mAppVersion Then
            Return True
        Else
            Return False
        End If

    End Function


End Class
