Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the online-check button in two passes. Input that looks like a URL is cleaned and
    ''' shown again for review. Other input is turned into OnlineCheck settings and the check is
    ''' started.
    ''' </summary>
    Private Sub btnStartOnlineCheck_Click(sender As Object, e As EventArgs) Handles btnStartOnlineCheck.Click

        ' The text is read once into a local copy. Every cleaning step below works on that copy,
        ' and the combo box itself changes only where the URL branch writes its result back.
        Dim cleared As String = cbRecordNameOnlineCheck.Text
        ' Drops bracketed tags made only of letters, digits, underscores and whitespace. For
        ' example, "somename [HD]" becomes "somename ", and the next step removes the space. A tag
        ' with other characters, such as "[a-b]", stays.
        cleared = System.Text.RegularExpressions.Regex.Replace(cleared, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase)
        ' Reset on every click, before the branch, so this also happens when the input is only
        ' cleaned and no check starts.
        My.Settings.OnlineCheckCounter = 0

        'Del. Spaces from "Recordname"
        cleared = cleared.Replace(" ", "")
        ' Spaces are already gone when the Like tests below run. Input typed as "twitch .tv/name"
        ' is tested as "twitch.tv/name", so the ".tv" marker sends it into the URL branch.
        cleared = Trim(cleared)
        ' Captured before the URL branch changes "cleared". It is saved only in the Else branch,
        ' where both still hold the same text.
        Dim streamId As String = cleared
        ' The key is stored as typed; none of the cleaning above applies to it.
        Dim onlineCheckKey As String = tbOnlineCheckKey.Text

        'Seperate if its Streamurl or Streamid
        If streamId Like "*http://*" Or streamId Like "*www.*" Or streamId Like "*.com*" Or streamId Like "*.tv*" Then

            ' This branch only cleans the text and writes it back. No check starts, nothing is
            ' saved and the loading image is left as it is, so the user must press the button
            ' again. The Like patterns use "*" on both sides, so each marker may appear anywhere
            ' in the text.
            lblOnlineCheckInfo.ForeColor = Color.Red
            ' Only "english" and "deutsch" set a message. With any other Sprache value the label
            ' turns red but keeps its previous text.
            If My.Settings.Sprache = "english" Then lblOnlineCheckInfo.Text = "Url's like http:// or www. removed! Check corrected stream ID and try again."
            ' There is no Else between the two language checks. The two values differ, so at most
            ' one of them sets the text on any click.
            If My.Settings.Sprache = "deutsch" Then lblOnlineCheckInfo.Text = "Url's wie http:// oder www. entfernt! Korrigierte Stream ID prüfen und erneut versuchen."

            'Del. all Url's, Plattformname.com and Sub Webpages
            cleared = cleared.Replace("http://", "")
            cleared = cleared.Replace("https://", "")
            cleared = cleared.Replace("www.", "")
            cleared = cleared.Replace("/", "")

            ' This must run before the two domain lists, which would otherwise cut into it. The
            ' "ng." entry further down would turn "gaming.youtube" into "gamiyoutube".
            cleared = cleared.Replace("gaming.youtube", "")
            ' This must also run before the first list. There, ".com" and then ".af" would reduce
            ' "play.afreecatv.com" to "playreecatv", and this whole-host match would no longer
            ' apply.
            cleared = cleared.Replace("play.afreecatv.com", "")
            ' Once the slashes are gone, "youtube.com/watch?v=abc" reads "youtube.comwatch?v=abc",
            ' and this line turns it into "youtube.comabc". Only the marker itself is removed; the
            ' text after it stays.
            cleared = cleared.Replace("watch?v=", "")
            ' The platform names are removed before the two domain lists, so the domain that
            ' followed a name keeps its dot in front. "smashcast.tv/name" reaches the first list
            ' as ".tvname", and the ".tv" entry there leaves "name".
            cleared = cleared.Replace("smashcast", "")
            ' String.Replace matches case exactly, so platform names and domain parts are removed
            ' only in the lowercase spelling written here.
            cleared = cleared.Replace("twitch", "")
            ' Each name is removed wherever it occurs, including inside the id itself.
            ' "bongacams.com/bongacamsfan" loses both copies here and ends as "fan" once ".com" is
            ' removed below.
            cleared = cleared.Replace("bongacams", "")
            cleared = cleared.Replace("camsoda", "")
            ' Continuing the earlier trace, "cam4.comanna" loses "cam4" here, and the ".com" entry
            ' below turns the remaining ".comanna" into "anna".
            cleared = cleared.Replace("cam4", "")
            ' This is the last platform name removed before the lists. Any word not written on
            ' these lines stays in the text and passes through the domain lists like the rest of
            ' the id.
            cleared = cleared.Replace("chaturbate", "")

            ' ".com" must run before ".co" further down. In the other order, "name.com" would lose
            ' ".co" and keep a stray "m", giving "namem".
            cleared = cleared.Replace(".com", "")
            ' Entries match anywhere in the text, not only at its end, so a dot inside the name
            ' itself can cost letters. For example, "my.name" loses ".na" and becomes "myme".
            cleared = cleared.Replace(".ac", "")
            ' Each entry works on the result of all earlier entries, in the order written, and
            ' removes every occurrence rather than just the first. An entry can therefore also
            ' match text that an earlier removal has joined together.
            cleared = cleared.Replace(".ad", "")
            cleared = cleared.Replace(".ae", "")
            cleared = cleared.Replace(".af", "")
            cleared = cleared.Replace(".ag", "")
            cleared = cleared.Replace(".ai", "")
            cleared = cleared.Replace(".al", "")
            cleared = cleared.Replace(".am", "")
            cleared = cleared.Replace(".an", "")
            cleared = cleared.Replace(".ao", "")
            cleared = cleared.Replace(".aq", "")
            cleared = cleared.Replace(".ar", "")
            cleared = cleared.Replace(".as", "")
            cleared = cleared.Replace(".at", "")
            ' A two-part suffix is taken apart one entry at a time. "chaturbate.com.au/anna"
            ' reaches this list as ".com.auanna". The ".com" entry leaves ".auanna", and this
            ' entry leaves "anna".
            cleared = cleared.Replace(".au", "")
            cleared = cleared.Replace(".aw", "")
            cleared = cleared.Replace(".ax", "")
            cleared = cleared.Replace(".az", "")
            cleared = cleared.Replace(".ba", "")
            cleared = cleared.Replace(".bb", "")
            cleared = cleared.Replace(".bd", "")
            cleared = cleared.Replace(".be", "")
            cleared = cleared.Replace(".bf", "")
            cleared = cleared.Replace(".bg", "")
            cleared = cleared.Replace(".bh", "")
            cleared = cleared.Replace(".bi", "")
            cleared = cleared.Replace(".bj", "")
            cleared = cleared.Replace(".bl", "")
            cleared = cleared.Replace(".bm", "")
            cleared = cleared.Replace(".bn", "")
            cleared = cleared.Replace(".bo", "")
            cleared = cleared.Replace(".bq", "")
            cleared = cleared.Replace(".br", "")
            cleared = cleared.Replace(".bs", "")
            cleared = cleared.Replace(".bt", "")
            cleared = cleared.Replace(".bv", "")
            cleared = cleared.Replace(".bw", "")
            cleared = cleared.Replace(".by", "")
            cleared = cleared.Replace(".bz", "")
            cleared = cleared.Replace(".ca", "")
            cleared = cleared.Replace(".cc", "")
            cleared = cleared.Replace(".cd", "")
            cleared = cleared.Replace(".cf", "")
            cleared = cleared.Replace(".cg", "")
            cleared = cleared.Replace(".ch", "")
            cleared = cleared.Replace(".ci", "")
            cleared = cleared.Replace(".ck", "")
            cleared = cleared.Replace(".cl", "")
            cleared = cleared.Replace(".cm", "")
            cleared = cleared.Replace(".cn", "")
            ' After ".com" has run, this entry removes the first part of a suffix such as
            ' ".co.uk". "name.co.uk" becomes "name.uk" here and "name" at the ".uk" entry further
            ' down.
            cleared = cleared.Replace(".co", "")
            cleared = cleared.Replace(".cr", "")
            cleared = cleared.Replace(".cu", "")
            cleared = cleared.Replace(".cv", "")
            cleared = cleared.Replace(".cw", "")
            cleared = cleared.Replace(".cx", "")
            cleared = cleared.Replace(".cy", "")
            cleared = cleared.Replace(".cz", "")
            cleared = cleared.Replace(".de", "")
            cleared = cleared.Replace(".dj", "")
            cleared = cleared.Replace(".dk", "")
            cleared = cleared.Replace(".dm", "")
            cleared = cleared.Replace(".do", "")
            cleared = cleared.Replace(".dz", "")
            cleared = cleared.Replace(".ec", "")
            cleared = cleared.Replace(".ee", "")
            cleared = cleared.Replace(".eg", "")
            cleared = cleared.Replace(".eh", "")
            cleared = cleared.Replace(".er", "")
            cleared = cleared.Replace(".es", "")
            cleared = cleared.Replace(".et", "")
            cleared = cleared.Replace(".eu", "")
            cleared = cleared.Replace(".fi", "")
            cleared = cleared.Replace(".fj", "")
            cleared = cleared.Replace(".fk", "")
            cleared = cleared.Replace(".fm", "")
            cleared = cleared.Replace(".fo", "")
            cleared = cleared.Replace(".fr", "")
            cleared = cleared.Replace(".ga", "")
            cleared = cleared.Replace(".gb", "")
            cleared = cleared.Replace(".gd", "")
            cleared = cleared.Replace(".ge", "")
            cleared = cleared.Replace(".gf", "")
            cleared = cleared.Replace(".gg", "")
            cleared = cleared.Replace(".gh", "")
            cleared = cleared.Replace(".gi", "")
            cleared = cleared.Replace(".gl", "")
            cleared = cleared.Replace(".gm", "")
            cleared = cleared.Replace(".gn", "")
            cleared = cleared.Replace(".gp", "")
            cleared = cleared.Replace(".gq", "")
            cleared = cleared.Replace(".gr", "")
            cleared = cleared.Replace(".gs", "")
            cleared = cleared.Replace(".gt", "")
            cleared = cleared.Replace(".gu", "")
            cleared = cleared.Replace(".gw", "")
            cleared = cleared.Replace(".gy", "")
            cleared = cleared.Replace(".hk", "")
            cleared = cleared.Replace(".hm", "")
            cleared = cleared.Replace(".hn", "")
            cleared = cleared.Replace(".hr", "")
            cleared = cleared.Replace(".ht", "")
            cleared = cleared.Replace(".hu", "")
            cleared = cleared.Replace(".id", "")
            cleared = cleared.Replace(".ie", "")
            cleared = cleared.Replace(".il", "")
            cleared = cleared.Replace(".im", "")
            ' A match needs only the dot and the two letters after it, so a longer suffix loses
            ' just those three characters. "name.info" becomes "namefo" here.
            cleared = cleared.Replace(".in", "")
            cleared = cleared.Replace(".io", "")
            cleared = cleared.Replace(".iq", "")
            cleared = cleared.Replace(".ir", "")
            cleared = cleared.Replace(".is", "")
            cleared = cleared.Replace(".it", "")
            cleared = cleared.Replace(".je", "")
            cleared = cleared.Replace(".jm", "")
            cleared = cleared.Replace(".jo", "")
            cleared = cleared.Replace(".jp", "")
            cleared = cleared.Replace(".ke", "")
            cleared = cleared.Replace(".kg", "")
            cleared = cleared.Replace(".kh", "")
            cleared = cleared.Replace(".ki", "")
            cleared = cleared.Replace(".km", "")
            cleared = cleared.Replace(".kn", "")
            cleared = cleared.Replace(".kp", "")
            cleared = cleared.Replace(".kr", "")
            cleared = cleared.Replace(".kw", "")
            cleared = cleared.Replace(".ky", "")
            cleared = cleared.Replace(".kz", "")
            cleared = cleared.Replace(".la", "")
            cleared = cleared.Replace(".lb", "")
            cleared = cleared.Replace(".lc", "")
            cleared = cleared.Replace(".li", "")
            cleared = cleared.Replace(".lk", "")
            cleared = cleared.Replace(".lr", "")
            cleared = cleared.Replace(".ls", "")
            cleared = cleared.Replace(".lt", "")
            cleared = cleared.Replace(".lu", "")
            cleared = cleared.Replace(".lv", "")
            cleared = cleared.Replace(".ly", "")
            cleared = cleared.Replace(".ma", "")
            cleared = cleared.Replace(".mc", "")
            cleared = cleared.Replace(".md", "")
            cleared = cleared.Replace(".me", "")
            cleared = cleared.Replace(".mf", "")
            cleared = cleared.Replace(".mg", "")
            cleared = cleared.Replace(".mh", "")
            cleared = cleared.Replace(".mk", "")
            cleared = cleared.Replace(".ml", "")
            cleared = cleared.Replace(".mm", "")
            cleared = cleared.Replace(".mn", "")
            cleared = cleared.Replace(".mo", "")
            cleared = cleared.Replace(".mp", "")
            cleared = cleared.Replace(".mq", "")
            cleared = cleared.Replace(".mr", "")
            cleared = cleared.Replace(".ms", "")
            cleared = cleared.Replace(".mt", "")
            cleared = cleared.Replace(".mu", "")
            cleared = cleared.Replace(".mv", "")
            cleared = cleared.Replace(".mw", "")
            cleared = cleared.Replace(".mx", "")
            cleared = cleared.Replace(".my", "")
            cleared = cleared.Replace(".mz", "")
            cleared = cleared.Replace(".na", "")
            cleared = cleared.Replace(".nc", "")
            cleared = cleared.Replace(".ne", "")
            cleared = cleared.Replace(".nf", "")
            cleared = cleared.Replace(".ng", "")
            cleared = cleared.Replace(".ni", "")
            cleared = cleared.Replace(".nl", "")
            cleared = cleared.Replace(".no", "")
            cleared = cleared.Replace(".np", "")
            cleared = cleared.Replace(".nr", "")
            cleared = cleared.Replace(".nu", "")
            cleared = cleared.Replace(".nz", "")
            cleared = cleared.Replace(".om", "")
            cleared = cleared.Replace(".pa", "")
            cleared = cleared.Replace(".pe", "")
            cleared = cleared.Replace(".pf", "")
            cleared = cleared.Replace(".pg", "")
            cleared = cleared.Replace(".ph", "")
            cleared = cleared.Replace(".pk", "")
            cleared = cleared.Replace(".pl", "")
            cleared = cleared.Replace(".pm", "")
            cleared = cleared.Replace(".pn", "")
            cleared = cleared.Replace(".pr", "")
            cleared = cleared.Replace(".ps", "")
            cleared = cleared.Replace(".pt", "")
            cleared = cleared.Replace(".pw", "")
            cleared = cleared.Replace(".py", "")
            cleared = cleared.Replace(".qa", "")
            cleared = cleared.Replace(".re", "")
            cleared = cleared.Replace(".ro", "")
            cleared = cleared.Replace(".rs", "")
            cleared = cleared.Replace(".ru", "")
            cleared = cleared.Replace(".rw", "")
            cleared = cleared.Replace(".sa", "")
            cleared = cleared.Replace(".sb", "")
            cleared = cleared.Replace(".sc", "")
            cleared = cleared.Replace(".sd", "")
            cleared = cleared.Replace(".se", "")
            cleared = cleared.Replace(".sg", "")
            cleared = cleared.Replace(".sh", "")
            cleared = cleared.Replace(".si", "")
            cleared = cleared.Replace(".sj", "")
            cleared = cleared.Replace(".sk", "")
            cleared = cleared.Replace(".sl", "")
            cleared = cleared.Replace(".sm", "")
            cleared = cleared.Replace(".sn", "")
            cleared = cleared.Replace(".so", "")
            cleared = cleared.Replace(".sr", "")
            cleared = cleared.Replace(".ss", "")
            cleared = cleared.Replace(".st", "")
            cleared = cleared.Replace(".su", "")
            cleared = cleared.Replace(".sv", "")
            cleared = cleared.Replace(".sx", "")
            cleared = cleared.Replace(".sy", "")
            cleared = cleared.Replace(".sz", "")
            cleared = cleared.Replace(".tc", "")
            cleared = cleared.Replace(".td", "")
            cleared = cleared.Replace(".tf", "")
            cleared = cleared.Replace(".tg", "")
            cleared = cleared.Replace(".th", "")
            cleared = cleared.Replace(".tj", "")
            cleared = cleared.Replace(".tk", "")
            cleared = cleared.Replace(".tl", "")
            cleared = cleared.Replace(".tm", "")
            cleared = cleared.Replace(".tn", "")
            cleared = cleared.Replace(".to", "")
            cleared = cleared.Replace(".tp", "")
            cleared = cleared.Replace(".tr", "")
            cleared = cleared.Replace(".tt", "")
            cleared = cleared.Replace(".tv", "")
            cleared = cleared.Replace(".tw", "")
            cleared = cleared.Replace(".tz", "")
            cleared = cleared.Replace(".ua", "")
            cleared = cleared.Replace(".ug", "")
            cleared = cleared.Replace(".uk", "")
            cleared = cleared.Replace(".um", "")
            cleared = cleared.Replace(".us", "")
            cleared = cleared.Replace(".uy", "")
            cleared = cleared.Replace(".uz", "")
            cleared = cleared.Replace(".va", "")
            cleared = cleared.Replace(".vc", "")
            cleared = cleared.Replace(".ve", "")
            cleared = cleared.Replace(".vg", "")
            cleared = cleared.Replace(".vi", "")
            cleared = cleared.Replace(".vn", "")
            cleared = cleared.Replace(".vu", "")
            cleared = cleared.Replace(".wf", "")
            cleared = cleared.Replace(".ws", "")
            cleared = cleared.Replace(".ye", "")
            cleared = cleared.Replace(".yt", "")
            cleared = cleared.Replace(".za", "")
            cleared = cleared.Replace(".zm", "")
            ' After this last entry, a dot remains only where the two characters after it match no
            ' entry. "a.xyz" is one example, and neither this list nor the next one changes it.
            cleared = cleared.Replace(".zw", "")

            ' This list removes a two-letter label followed by a dot. It runs after the ".xx"
            ' list, so it only sees dots that list left. For example, "fr.example" passes the
            ' first list untouched and becomes "example" here.
            cleared = cleared.Replace("ac.", "")
            ' These entries have no leading dot, so they remove the two characters before any
            ' remaining dot, even when those characters belong to the name. "name." passes the
            ' first list unchanged, because no two characters follow its dot, and loses "me."
            ' here, ending as "na".
            cleared = cleared.Replace("ad.", "")
            cleared = cleared.Replace("ae.", "")
            cleared = cleared.Replace("af.", "")
            cleared = cleared.Replace("ag.", "")
            cleared = cleared.Replace("ai.", "")
            cleared = cleared.Replace("al.", "")
            cleared = cleared.Replace("am.", "")
            cleared = cleared.Replace("an.", "")
            cleared = cleared.Replace("ao.", "")
            cleared = cleared.Replace("aq.", "")
            cleared = cleared.Replace("ar.", "")
            cleared = cleared.Replace("as.", "")
            cleared = cleared.Replace("at.", "")
            cleared = cleared.Replace("au.", "")
            cleared = cleared.Replace("aw.", "")
            cleared = cleared.Replace("ax.", "")
            cleared = cleared.Replace("az.", "")
            cleared = cleared.Replace("ba.", "")
            cleared = cleared.Replace("bb.", "")
            cleared = cleared.Replace("bd.", "")
            cleared = cleared.Replace("be.", "")
            cleared = cleared.Replace("bf.", "")
            cleared = cleared.Replace("bg.", "")
            cleared = cleared.Replace("bh.", "")
            cleared = cleared.Replace("bi.", "")
            cleared = cleared.Replace("bj.", "")
            cleared = cleared.Replace("bl.", "")
            cleared = cleared.Replace("bm.", "")
            cleared = cleared.Replace("bn.", "")
            cleared = cleared.Replace("bo.", "")
            cleared = cleared.Replace("bq.", "")
            cleared = cleared.Replace("br.", "")
            cleared = cleared.Replace("bs.", "")
            cleared = cleared.Replace("bt.", "")
            cleared = cleared.Replace("bv.", "")
            cleared = cleared.Replace("bw.", "")
            cleared = cleared.Replace("by.", "")
            cleared = cleared.Replace("bz.", "")
            cleared = cleared.Replace("ca.", "")
            cleared = cleared.Replace("cc.", "")
            cleared = cleared.Replace("cd.", "")
            cleared = cleared.Replace("cf.", "")
            cleared = cleared.Replace("cg.", "")
            cleared = cleared.Replace("ch.", "")
            cleared = cleared.Replace("ci.", "")
            cleared = cleared.Replace("ck.", "")
            cleared = cleared.Replace("cl.", "")
            cleared = cleared.Replace("cm.", "")
            cleared = cleared.Replace("cn.", "")
            ' This entry only sees a dot that the first list left in place. In "co.name", the
            ' first list already removed ".na" and left "come", so no dot is left for this entry
            ' to match.
            cleared = cleared.Replace("co.", "")
            cleared = cleared.Replace("cr.", "")
            cleared = cleared.Replace("cu.", "")
            cleared = cleared.Replace("cv.", "")
            cleared = cleared.Replace("cw.", "")
            cleared = cleared.Replace("cx.", "")
            cleared = cleared.Replace("cy.", "")
            cleared = cleared.Replace("cz.", "")
            cleared = cleared.Replace("de.", "")
            cleared = cleared.Replace("dj.", "")
            cleared = cleared.Replace("dk.", "")
            cleared = cleared.Replace("dm.", "")
            cleared = cleared.Replace("do.", "")
            cleared = cleared.Replace("dz.", "")
            cleared = cleared.Replace("ec.", "")
            cleared = cleared.Replace("ee.", "")
            cleared = cleared.Replace("eg.", "")
            cleared = cleared.Replace("eh.", "")
            cleared = cleared.Replace("er.", "")
            cleared = cleared.Replace("es.", "")
            cleared = cleared.Replace("et.", "")
            cleared = cleared.Replace("eu.", "")
            cleared = cleared.Replace("fi.", "")
            cleared = cleared.Replace("fj.", "")
            cleared = cleared.Replace("fk.", "")
            cleared = cleared.Replace("fm.", "")
            cleared = cleared.Replace("fo.", "")
            cleared = cleared.Replace("fr.", "")
            cleared = cleared.Replace("ga.", "")
            cleared = cleared.Replace("gb.", "")
            cleared = cleared.Replace("gd.", "")
            cleared = cleared.Replace("ge.", "")
            cleared = cleared.Replace("gf.", "")
            cleared = cleared.Replace("gg.", "")
            cleared = cleared.Replace("gh.", "")
            cleared = cleared.Replace("gi.", "")
            cleared = cleared.Replace("gl.", "")
            cleared = cleared.Replace("gm.", "")
            cleared = cleared.Replace("gn.", "")
            cleared = cleared.Replace("gp.", "")
            cleared = cleared.Replace("gq.", "")
            cleared = cleared.Replace("gr.", "")
            cleared = cleared.Replace("gs.", "")
            cleared = cleared.Replace("gt.", "")
            cleared = cleared.Replace("gu.", "")
            cleared = cleared.Replace("gw.", "")
            cleared = cleared.Replace("gy.", "")
            cleared = cleared.Replace("hk.", "")
            cleared = cleared.Replace("hm.", "")
            cleared = cleared.Replace("hn.", "")
            cleared = cleared.Replace("hr.", "")
            cleared = cleared.Replace("ht.", "")
            cleared = cleared.Replace("hu.", "")
            cleared = cleared.Replace("id.", "")
            cleared = cleared.Replace("ie.", "")
            cleared = cleared.Replace("il.", "")
            cleared = cleared.Replace("im.", "")
            cleared = cleared.Replace("in.", "")
            cleared = cleared.Replace("io.", "")
            cleared = cleared.Replace("iq.", "")
            cleared = cleared.Replace("ir.", "")
            cleared = cleared.Replace("is.", "")
            cleared = cleared.Replace("it.", "")
            cleared = cleared.Replace("je.", "")
            cleared = cleared.Replace("jm.", "")
            cleared = cleared.Replace("jo.", "")
            cleared = cleared.Replace("jp.", "")
            cleared = cleared.Replace("ke.", "")
            cleared = cleared.Replace("kg.", "")
            cleared = cleared.Replace("kh.", "")
            cleared = cleared.Replace("ki.", "")
            cleared = cleared.Replace("km.", "")
            cleared = cleared.Replace("kn.", "")
            cleared = cleared.Replace("kp.", "")
            cleared = cleared.Replace("kr.", "")
            cleared = cleared.Replace("kw.", "")
            cleared = cleared.Replace("ky.", "")
            cleared = cleared.Replace("kz.", "")
            cleared = cleared.Replace("la.", "")
            cleared = cleared.Replace("lb.", "")
            cleared = cleared.Replace("lc.", "")
            cleared = cleared.Replace("li.", "")
            cleared = cleared.Replace("lk.", "")
            cleared = cleared.Replace("lr.", "")
            cleared = cleared.Replace("ls.", "")
            cleared = cleared.Replace("lt.", "")
            cleared = cleared.Replace("lu.", "")
            cleared = cleared.Replace("lv.", "")
            cleared = cleared.Replace("ly.", "")
            cleared = cleared.Replace("ma.", "")
            cleared = cleared.Replace("mc.", "")
            cleared = cleared.Replace("md.", "")
            cleared = cleared.Replace("me.", "")
            cleared = cleared.Replace("mf.", "")
            cleared = cleared.Replace("mg.", "")
            cleared = cleared.Replace("mh.", "")
            cleared = cleared.Replace("mk.", "")
            cleared = cleared.Replace("ml.", "")
            cleared = cleared.Replace("mm.", "")
            cleared = cleared.Replace("mn.", "")
            cleared = cleared.Replace("mo.", "")
            cleared = cleared.Replace("mp.", "")
            cleared = cleared.Replace("mq.", "")
            cleared = cleared.Replace("mr.", "")
            cleared = cleared.Replace("ms.", "")
            cleared = cleared.Replace("mt.", "")
            cleared = cleared.Replace("mu.", "")
            cleared = cleared.Replace("mv.", "")
            cleared = cleared.Replace("mw.", "")
            cleared = cleared.Replace("mx.", "")
            cleared = cleared.Replace("my.", "")
            cleared = cleared.Replace("mz.", "")
            cleared = cleared.Replace("na.", "")
            cleared = cleared.Replace("nc.", "")
            cleared = cleared.Replace("ne.", "")
            cleared = cleared.Replace("nf.", "")
            cleared = cleared.Replace("ng.", "")
            cleared = cleared.Replace("ni.", "")
            cleared = cleared.Replace("nl.", "")
            cleared = cleared.Replace("no.", "")
            cleared = cleared.Replace("np.", "")
            cleared = cleared.Replace("nr.", "")
            cleared = cleared.Replace("nu.", "")
            cleared = cleared.Replace("nz.", "")
            cleared = cleared.Replace("om.", "")
            cleared = cleared.Replace("pa.", "")
            cleared = cleared.Replace("pe.", "")
            cleared = cleared.Replace("pf.", "")
            cleared = cleared.Replace("pg.", "")
            cleared = cleared.Replace("ph.", "")
            cleared = cleared.Replace("pk.", "")
            cleared = cleared.Replace("pl.", "")
            cleared = cleared.Replace("pm.", "")
            cleared = cleared.Replace("pn.", "")
            cleared = cleared.Replace("pr.", "")
            cleared = cleared.Replace("ps.", "")
            cleared = cleared.Replace("pt.", "")
            cleared = cleared.Replace("pw.", "")
            cleared = cleared.Replace("py.", "")
            cleared = cleared.Replace("qa.", "")
            cleared = cleared.Replace("re.", "")
            cleared = cleared.Replace("ro.", "")
            cleared = cleared.Replace("rs.", "")
            cleared = cleared.Replace("ru.", "")
            cleared = cleared.Replace("rw.", "")
            cleared = cleared.Replace("sa.", "")
            cleared = cleared.Replace("sb.", "")
            cleared = cleared.Replace("sc.", "")
            cleared = cleared.Replace("sd.", "")
            cleared = cleared.Replace("se.", "")
            cleared = cleared.Replace("sg.", "")
            cleared = cleared.Replace("sh.", "")
            cleared = cleared.Replace("si.", "")
            cleared = cleared.Replace("sj.", "")
            cleared = cleared.Replace("sk.", "")
            cleared = cleared.Replace("sl.", "")
            cleared = cleared.Replace("sm.", "")
            cleared = cleared.Replace("sn.", "")
            cleared = cleared.Replace("so.", "")
            cleared = cleared.Replace("sr.", "")
            cleared = cleared.Replace("ss.", "")
            cleared = cleared.Replace("st.", "")
            cleared = cleared.Replace("su.", "")
            cleared = cleared.Replace("sv.", "")
            cleared = cleared.Replace("sx.", "")
            cleared = cleared.Replace("sy.", "")
            cleared = cleared.Replace("sz.", "")
            cleared = cleared.Replace("tc.", "")
            cleared = cleared.Replace("td.", "")
            cleared = cleared.Replace("tf.", "")
            cleared = cleared.Replace("tg.", "")
            cleared = cleared.Replace("th.", "")
            cleared = cleared.Replace("tj.", "")
            cleared = cleared.Replace("tk.", "")
            cleared = cleared.Replace("tl.", "")
            cleared = cleared.Replace("tm.", "")
            cleared = cleared.Replace("tn.", "")
            cleared = cleared.Replace("to.", "")
            cleared = cleared.Replace("tp.", "")
            cleared = cleared.Replace("tr.", "")
            cleared = cleared.Replace("tt.", "")
            cleared = cleared.Replace("tv.", "")
            cleared = cleared.Replace("tw.", "")
            cleared = cleared.Replace("tz.", "")
            cleared = cleared.Replace("ua.", "")
            cleared = cleared.Replace("ug.", "")
            cleared = cleared.Replace("uk.", "")
            cleared = cleared.Replace("um.", "")
            cleared = cleared.Replace("us.", "")
            cleared = cleared.Replace("uy.", "")
            cleared = cleared.Replace("uz.", "")
            cleared = cleared.Replace("va.", "")
            cleared = cleared.Replace("vc.", "")
            cleared = cleared.Replace("ve.", "")
            cleared = cleared.Replace("vg.", "")
            cleared = cleared.Replace("vi.", "")
            cleared = cleared.Replace("vn.", "")
            cleared = cleared.Replace("vu.", "")
            cleared = cleared.Replace("wf.", "")
            cleared = cleared.Replace("ws.", "")
            cleared = cleared.Replace("ye.", "")
            cleared = cleared.Replace("yt.", "")
            cleared = cleared.Replace("za.", "")
            cleared = cleared.Replace("zm.", "")
            ' Both lists end here. Whatever is left, including any dots, is what the user sees in
            ' the box.
            cleared = cleared.Replace("zw.", "")

            ' Apart from the label, this write-back is the branch's only change to the form. On
            ' the next click the same text is cleaned again from the start, and a check starts
            ' only if none of the four markers is left in it.
            cbRecordNameOnlineCheck.Text = cleared

        Else
            ' Only the message text is cleared here. The ForeColor that an earlier URL click set
            ' to red is not reset.
            lblOnlineCheckInfo.Text = ""
            ' The image is shown before any setting is written, and this method never sets Visible
            ' back to False.
            pbOnlineCheckLoading.Visible = True

            'aufnahmequalität auslesen und neu definieren
            Dim qualityAufnahme As String = cbQualityAufnahmeOnlineCheck.Text
            ' Preset names, German labels included, leave OnlineCheckOwnQuality as it was. Any
            ' other text is saved as the own quality. For example, "900p" is stored here and gets
            ' index 10 below.
            Select Case qualityAufnahme
                ' An empty text matches none of these names, so it goes to Case Else, is saved as
                ' the own quality and later gets index 10. Every preset name here must also have
                ' its own Case in the index Select Case below. A name listed only here would get
                ' index 10 without being saved.
                Case "very high", "high", "medium", "low", "sehr hoch", "hoch", "mittel", "gering", _
                     "1080p60", "720p60", "1080p", "720p", "480p", "360p"
                Case Else
                    ' The text is saved as typed, with no trimming and no check. Only text that
                    ' differs from every preset above reaches this line, so OnlineCheckOwnQuality
                    ' keeps its old value whenever a preset is chosen.
                    My.Settings.OnlineCheckOwnQuality = qualityAufnahme
            End Select

            'aufnahmeplattform auslesen
            Dim locationAufnahme As String = cbAufnahmePlattformOnlineCheck.Text
            ' There is no Case Else, so a platform text not listed here leaves the previous index
            ' in My.Settings. The same holds for the platform code set below. Each name must
            ' appear both in this Select Case and in the one that sets OnlineCheckPlattform.
            Select Case locationAufnahme
                ' Each Case compares the whole text, so "Gaming.Youtube" must be spelled exactly
                ' as written here. The numbers 0 to 10 follow the order in which the names are
                ' listed.
                Case "Gaming.Youtube" : My.Settings.OnlineCheckLocationSelectedIndex = 0
                Case "Smashcast" : My.Settings.OnlineCheckLocationSelectedIndex = 1
                Case "Twitch" : My.Settings.OnlineCheckLocationSelectedIndex = 2
                Case "Ustream" : My.Settings.OnlineCheckLocationSelectedIndex = 3
                ' The platform text comes from its own box and skips the cleaning above, so the
                ' space in "Youtube Live" stays and must match exactly. The record name, by
                ' contrast, loses all its spaces.
                Case "Youtube Live" : My.Settings.OnlineCheckLocationSelectedIndex = 4
                Case "AfreecaTV" : My.Settings.OnlineCheckLocationSelectedIndex = 5
                Case "Bongacams" : My.Settings.OnlineCheckLocationSelectedIndex = 6
                Case "Camsoda" : My.Settings.OnlineCheckLocationSelectedIndex = 7
                Case "Cam4" : My.Settings.OnlineCheckLocationSelectedIndex = 8
                Case "Chaturbate" : My.Settings.OnlineCheckLocationSelectedIndex = 9
                ' This location index and the quality index below are separate settings. Index 10
                ' means own quality only in the quality setting.
                Case "MyFreeCams" : My.Settings.OnlineCheckLocationSelectedIndex = 10
            End Select

            'qualitätsauswahl setzen
            My.Settings.OnlineCheckQualitySelectedIndex = 10
            ' The 10 set just before this Select stays when no Case matches. The texts that match
            ' no Case here are exactly those the first Select Case saved as own quality, because
            ' both Selects list the same fourteen names. Index 10 and a newly saved
            ' OnlineCheckOwnQuality therefore always go together.
            Select Case qualityAufnahme
                ' The English and German labels of a level share one index, so "sehr hoch" and
                ' "very high" both store 0.
                Case "very high", "sehr hoch" : My.Settings.OnlineCheckQualitySelectedIndex = 0
                Case "high", "hoch" : My.Settings.OnlineCheckQualitySelectedIndex = 1
                Case "medium", "mittel" : My.Settings.OnlineCheckQualitySelectedIndex = 2
                Case "low", "gering" : My.Settings.OnlineCheckQualitySelectedIndex = 3
                ' Each Case compares the whole text, so "1080p60" never matches the "1080p" Case,
                ' and the order of these Cases does not change the result.
                Case "1080p60" : My.Settings.OnlineCheckQualitySelectedIndex = 4
                Case "720p60" : My.Settings.OnlineCheckQualitySelectedIndex = 5
                Case "1080p" : My.Settings.OnlineCheckQualitySelectedIndex = 6
                Case "720p" : My.Settings.OnlineCheckQualitySelectedIndex = 7
                Case "480p" : My.Settings.OnlineCheckQualitySelectedIndex = 8
                ' 9 is the highest preset index. The value 10 comes only from the assignment
                ' before this Select.
                Case "360p" : My.Settings.OnlineCheckQualitySelectedIndex = 9
            End Select

            'plattformstring setzen
            Select Case locationAufnahme
                ' The short code and the index above are chosen from the same text. "Twitch", for
                ' example, stores index 2 and the code "tw".
                Case "Gaming.Youtube" : My.Settings.OnlineCheckPlattform = "gyt"
                Case "Smashcast" : My.Settings.OnlineCheckPlattform = "sc"
                Case "Twitch" : My.Settings.OnlineCheckPlattform = "tw"
                Case "Ustream" : My.Settings.OnlineCheckPlattform = "us"
                Case "Youtube Live" : My.Settings.OnlineCheckPlattform = "ytl"
                Case "AfreecaTV" : My.Settings.OnlineCheckPlattform = "af"
                Case "Bongacams" : My.Settings.OnlineCheckPlattform = "bc"
                Case "Camsoda" : My.Settings.OnlineCheckPlattform = "cs"
                Case "Cam4" : My.Settings.OnlineCheckPlattform = "c4"
                Case "Chaturbate" : My.Settings.OnlineCheckPlattform = "ct"
                Case "MyFreeCams" : My.Settings.OnlineCheckPlattform = "mfc"
            End Select

            'starteinstellungen sichern
            My.Settings.OnlineCheckStreamID = streamId
            ' The saved stream id is the cleaned text, while the box keeps what the user typed.
            ' "somename [HD]" is saved as "somename" but still shown as "somename [HD]". Both the
            ' id and the key are written before StartOnlineCheck runs.
            My.Settings.OnlineCheckKey = onlineCheckKey

            ' Reached only when the name held none of the URL markers, after all OnlineCheck
            ' settings of this click have been written.
            StartOnlineCheck()

        End If

    End Sub
End Class
