' Polls a stream-info web service for four platforms and shows the returned title, description and
' viewer count in three shared labels, with English or German captions chosen by the Sprache
' setting. Each routine reads a stored stream ID from My.Settings, strips bracketed tags, requests
' the platform's endpoint, scrapes values out of div elements with regular expressions, unescapes
' entities in the title only, then writes the labels. The public CheckInfo methods fetch once when
' called, while the timer Tick handlers repeat the same fetch and stop their own timer when the
' service reports the status ERROR. All routines write the same labels, so whichever ran last
' decides what is on screen.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Net
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    '''    GamingYoutubeInformationen holen
    ''' </summary>
    Public Sub CheckInfoGamingYoutube()
        ' The ID is read from settings on every call, so a changed setting takes effect at the
        ' next fetch; thisVersion is passed to the service as the v query parameter.
        Dim id As String = My.Settings.letzteIDGamingYoutube
        Dim version As String = My.Settings.thisVersion
        ' Removes every bracketed run of letters, digits, underscores and whitespace, e.g.
        ' "mychannel[live 2]" becomes "mychannel"; Regex.Replace throws if the setting is Nothing,
        ' so the setting must hold a string.
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        ' With no ID left there is nothing to ask for, so the labels keep whatever text they
        ' already had.
        If id = String.Empty Then
            Exit Sub
        End If
        ' Only WebException is caught, so a failed request or an error status leaves the labels
        ' unchanged, while any other exception reaches the caller.
        Try
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/gaming_yt.php?streamid=" + id + "&v=" + version)
            ' GetResponse blocks the calling thread until the reply arrives, and an HTTP error
            ' status surfaces as a WebException that lands in the Catch below.
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            ' The whole body is already in returnData, so closing the response here does not
            ' affect the parsing that follows.
            getresponse.Close()

            ' The greedy (.*) does not cross line breaks and stops at the last closing div on the
            ' same line, so each field must sit on its own line: with two divs on one line, the
            ' first capture would include the second tag.
            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            ' When the pattern does not match, the unsuccessful group yields an empty string
            ' rather than Nothing, so later concatenation still works.
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()

            Dim statusRegex As Regex = New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            ' The status appears in parentheses after the title; this one-off method never stops a
            ' timer, even when the status is ERROR.
            Dim status As String = statusRegex.Match(returnData).Groups("string").ToString()

            ' Only the title is unescaped, and description, viewer and status are shown as
            ' received. Order matters: "&amp;" is handled first, so "&amp;lt;" becomes "+lt;" and
            ' not "<".
            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            ' These settings are only ever cleared here, never filled with the newly fetched
            ' values; a non-empty field leaves its setting untouched.
            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Only the exact value "english" selects English captions; any other value, including
            ' an empty one, gives the German captions.
            If My.Settings.Sprache = "english" Then
                ' Worked example: title "A&amp;B" and status "live" give "Title: A+B ( live )",
                ' and an empty status gives "Title: A+B (  )".
                lblSpielTitel.Text = "Title: " + NameTitle + " ( " + status + " )"
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle + " ( " + status + " )"
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub
    ''' <summary>
    '''    TwitchInformationen holen
    ''' </summary>
    Public Sub CheckInfoTwitch()
        ' Same flow as CheckInfoGamingYoutube; only the settings key and the endpoint differ.
        Dim id As String = My.Settings.letzteIDTwitch
        Dim version As String = My.Settings.thisVersion
        ' Bracketed tags are stripped exactly as in the Gaming YouTube method, and an ID that
        ' becomes empty ends the call before any request.
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        If id = String.Empty Then
            Exit Sub
        End If
        Try
            ' The ID and version are concatenated into the query string unencoded, so characters
            ' such as & or # in them change the request.
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/twitch.php?streamid=" + id + "&v=" + version)
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            getresponse.Close()

            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            ' Field extraction relies on the same one-field-per-line reply layout as the other
            ' endpoints.
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()

            Dim statusRegex As Regex = New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            Dim status As String = statusRegex.Match(returnData).Groups("string").ToString()

            ' Replacements run in the same order as in the Gaming YouTube method, with "&amp;"
            ' first.
            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Labels are overwritten on every successful reply, replacing text left by any other
            ' platform's fetch.
            If My.Settings.Sprache = "english" Then
                lblSpielTitel.Text = "Title: " + NameTitle + " ( " + status + " )"
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle + " ( " + status + " )"
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub
    ''' <summary>
    '''    YoutubeInformationen holen
    ''' </summary>
    Public Sub CheckInfoYoutubeVideo()
        ' Same flow as the other CheckInfo methods, except that the ID is first reduced from a
        ' possible full video link to the bare video ID.
        Dim id As String = My.Settings.letzteIDYoutubeVideo
        Dim version As String = My.Settings.thisVersion
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        If id = String.Empty Then
            Exit Sub
        End If
        id = id.Replace("https://www.youtube.com/watch?v=", "")
        id = id.Replace("&feature=em-uploademail", "")

        ' Matches the attribution-link prefix up to the URL-encoded "watch?v=", so removing it
        ' leaves only what follows; the unescaped dots match any character.
        Dim patternLink As String = "(http(.*)://www.youtube.com\/attribution_link\?a=(.*)&u=/watch%3Fv%3D\.?)"
        ' The array holds just the one ID, so the loop body runs once and its result replaces id.
        Dim videos() As String = {id}
        For Each video As String In videos
            Dim videoNoAttrib = video.Replace("%26feature%3Dem-uploademail", "")
            ' Remove link from video', following yt architecture
            id = Regex.Replace(videoNoAttrib, patternLink, String.Empty)
        Next

        Try
            ' This request goes to the youtube endpoint with the cleaned ID rather than the stored
            ' setting value.
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/youtube.php?streamid=" + id + "&v=" + version)
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            getresponse.Close()

            ' No status div is read for videos, so the title label below carries no status suffix.
            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()


            ' Only the title is unescaped here as well; description and viewer text are shown as
            ' received.
            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Unlike the stream methods, the title caption here has no parenthesised status.
            If My.Settings.Sprache = "english" Then
                lblSpielTitel.Text = "Title: " + NameTitle
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub

    ''' <summary>
    ''' Smashcast is only polled through this timer; the timer's interval and start are set
    ''' elsewhere on the form.
    ''' </summary>
    Private Sub tmrCheckInfoSmashcast_Tick(sender As Object, e As EventArgs) Handles tmrCheckInfoSmashcast.Tick
        Dim id As String = My.Settings.letzteIDSmashcast
        Dim version As String = My.Settings.thisVersion
        ' An ID that is empty after tag stripping skips this tick, but the timer keeps running and
        ' tries again on the next tick.
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        If id = String.Empty Then
            Exit Sub
        End If
        Try
            ' Each tick opens a new request; a WebException on one tick only skips that tick's
            ' update.
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/smashcast.php?streamid=" + id + "&v=" + version)
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            getresponse.Close()

            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()

            Dim statusRegex As Regex = New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            ' The status is compared with the exact, case-sensitive text ERROR below.
            Dim status As String = statusRegex.Match(returnData).Groups("string").ToString()

            ' Stopping the timer ends further polling, yet this tick still goes on to write the
            ' labels, so the ERROR status is shown once; nothing in this file restarts the timer.
            If status = "ERROR" Then
                tmrCheckInfoSmashcast.Stop()
            End If

            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Worked example: status ERROR with an empty title shows "Title:  ( ERROR )" in the
            ' English layout.
            If My.Settings.Sprache = "english" Then
                lblSpielTitel.Text = "Title: " + NameTitle + " ( " + status + " )"
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle + " ( " + status + " )"
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub

    ''' <summary>
    ''' Timer counterpart of CheckInfoGamingYoutube: same request and label updates, plus stopping
    ''' itself when the service reports ERROR.
    ''' </summary>
    Private Sub tmrCheckInfoGamingYoutube_Tick(sender As Object, e As EventArgs) Handles tmrCheckInfoGamingYoutube.Tick
        Dim id As String = My.Settings.letzteIDGamingYoutube
        Dim version As String = My.Settings.thisVersion
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        If id = String.Empty Then
            Exit Sub
        End If
        Try
            ' Uses the same gaming endpoint and settings key as the one-off method, so both show
            ' identical data for the same ID.
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/gaming_yt.php?streamid=" + id + "&v=" + version)
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            getresponse.Close()

            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()

            Dim statusRegex As Regex = New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            Dim status As String = statusRegex.Match(returnData).Groups("string").ToString()

            ' Only this handler's own timer is stopped; the one-off method and the other
            ' platforms' timers are not affected.
            If status = "ERROR" Then
                tmrCheckInfoGamingYoutube.Stop()
            End If

            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            ' Empty fields clear the stored values on every tick that returns them empty, not just
            ' the first.
            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            If My.Settings.Sprache = "english" Then
                lblSpielTitel.Text = "Title: " + NameTitle + " ( " + status + " )"
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle + " ( " + status + " )"
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub

    ''' <summary>
    ''' Timer counterpart of CheckInfoTwitch, differing only in stopping its timer on an ERROR
    ''' status.
    ''' </summary>
    Private Sub tmrCheckInfoTwitch_Tick(sender As Object, e As EventArgs) Handles tmrCheckInfoTwitch.Tick
        Dim id As String = My.Settings.letzteIDTwitch
        Dim version As String = My.Settings.thisVersion
        id = Regex.Replace(id, "\[[\d\w\s]*\]", String.Empty, RegexOptions.IgnoreCase)
        If id = String.Empty Then
            Exit Sub
        End If
        Try
            ' A request failure leaves the timer running, so polling continues; only an ERROR
            ' status in a successful reply stops it.
            Dim newrequest As HttpWebRequest = System.Net.WebRequest.Create("https://streaminfo.example/api/twitch.php?streamid=" + id + "&v=" + version)
            Dim getresponse As HttpWebResponse = newrequest.GetResponse()
            Dim reader As StreamReader = New StreamReader(getresponse.GetResponseStream)

            Dim returnData As String = reader.ReadToEnd
            getresponse.Close()

            Dim titleRegex As Regex = New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            Dim NameTitle As String = titleRegex.Match(returnData).Groups("string").ToString()

            Dim descRegex As Regex = New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(returnData).Groups("string").ToString()

            Dim viewerRegex As Regex = New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(returnData).Groups("string").ToString()

            Dim statusRegex As Regex = New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            Dim status As String = statusRegex.Match(returnData).Groups("string").ToString()

            ' After the stop, the Twitch labels still get this reply's values before the handler
            ' returns.
            If status = "ERROR" Then
                tmrCheckInfoTwitch.Stop()
            End If

            NameTitle = NameTitle.Replace("&amp;", "+")
            NameTitle = NameTitle.Replace("&#039;", "'")
            NameTitle = NameTitle.Replace("&gt;", ">")
            NameTitle = NameTitle.Replace("&lt;", "<")
            NameTitle = NameTitle.Replace("&deg;", "°")
            NameTitle = NameTitle.Replace("&Auml;", "Ä")
            NameTitle = NameTitle.Replace("&auml;", "ä")
            NameTitle = NameTitle.Replace("&Uuml;", "Ü")
            NameTitle = NameTitle.Replace("&uuml;", "ü")
            NameTitle = NameTitle.Replace("&Ouml;", "Ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&ouml;", "ö")
            NameTitle = NameTitle.Replace("&szlig;", "ß")
            NameTitle = NameTitle.Replace("&quot;", """")

            If NameTitle = String.Empty Then
                My.Settings.lastDesc = ""
            End If
            If desc = String.Empty Then
                My.Settings.lastTitle = ""
            End If
            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Because the three labels are shared, a Twitch tick overwrites text written by any
            ' other platform's fetch.
            If My.Settings.Sprache = "english" Then
                lblSpielTitel.Text = "Title: " + NameTitle + " ( " + status + " )"
            Else
                lblSpielTitel.Text = "Titel: " + NameTitle + " ( " + status + " )"
            End If
            If My.Settings.Sprache = "english" Then
                lblBeschreibung.Text = "Description: " + desc
            Else
                lblBeschreibung.Text = "Beschreibung: " + desc
            End If
            If My.Settings.Sprache = "english" Then
                lblViewer.Text = "Viewer: " + viewer
            Else
                lblViewer.Text = "Zuseher: " + viewer
            End If
        Catch ex As WebException
        End Try
    End Sub
End Class
