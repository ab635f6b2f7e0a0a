<%@ Page Language="vb" AutoEventWireup="false" EnableEventValidation="false" CodeFile="TVQueryManagementSys.aspx.vb" Inherits="DisplaySystem_TVQueryManagementSys" %>

<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Queue Management System</title>
     <!--<meta http-equiv="refresh" content="900">-->
    <link href="css/style.css" rel="stylesheet" type="text/css" />
    <!--<link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" /> -->
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <!--<link href="../css/LaundryStyle.css" rel="stylesheet" type="text/css" />-->
     <!--<link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />-->
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" /> 
        
<link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <script src="../jqueryui/js/Clock_Plug_in.min.js" type="text/javascript"></script>
    <link href="../jqueryui/css/ClockStyle.css" rel="stylesheet" type="text/css" />
    <script src="js/jquery.tickerNews.min.js" type="text/javascript"></script>
    <link href="js/style.css" rel="stylesheet" type="text/css" />
    <link href="js/theme.css" rel="stylesheet" type="text/css" />
    <style type="text/css">
        .AudioNotes
        {
            width: 100%;
            text-align: center;
            margin: 15% 30%;
            padding: 100px;
            z-index: 99999;
            position: absolute;
            font-size: 25px;
            color: rgb(255, 127, 0);
            top: 33%;
            background-color: rgba(128,128,128,0.6);
        }
        
        
    </style>
    <script type="text/javascript">
        var createButtons = ['btnNRCreate', 'btnRVCreate', 'btnBRCreate'];
        var tokenKinds = { NR: 'New Registration', RV: 'Revisit', BR: 'Booked Appointment' };

        // Touching a box clicks its hidden create button. The boxes are looked up at each touch,
        // since the UpdatePanel puts new ones in place whenever it refreshes.
        document.addEventListener('click', function (e) {
            var box = e.target.closest('.KioskBtnDiv');
            var index = [].indexOf.call(document.querySelectorAll('.KioskBtnDiv'), box);
            if (box && index >= 0) document.getElementById(createButtons[index]).click();
        });

        // Called by the body on load: from then on the UpdatePanel brings the next numbers up to date
        // every 15 seconds, through a partial postback of btnrefreshs. The ticker is started here too,
        // as the server starts it on the first load only and the page comes back after each token.
        function TriggerClick() {
            newsTicker();
            setInterval(function () {
                if (!Sys.WebForms.PageRequestManager.getInstance().get_isInAsyncPostBack())
                    document.getElementById('btnrefreshs').click();
            }, 15000);
        }

        // Shows the token slip (its number, its kind in words and the date) in the frame CallingPageDiv, and prints it.
        function ShowPrintPreview(tokenNo, type, date) {
            var frame = document.getElementById('CallingPageDiv');
            frame.style.cssText += ';display: block; position: fixed; top: 60px; left: 50%; margin-left: -300px; background: #fff; z-index: 99998;';
            var slip = frame.contentWindow.document;
            slip.open();
            slip.write('<html><body style="font-family: sans-serif; text-align: center;"><h2>Queue Management System</h2>'
                + '<h1 id="TokenNo" style="font-size: 80px;">' + tokenNo + '</h1><h2 id="TokenKind">' + (tokenKinds[type] || type)
                + '</h2><p id="TokenDate">' + date + '</p></body></html>');
            slip.close();
            frame.contentWindow.focus();
            frame.contentWindow.print();
            setTimeout(function () { frame.style.display = 'none'; }, 10000);
        }

        function ShowError(title, message) {
            alert(title + '\n\n' + message);
        }

        // Scrolls the messages of divScroller from right to left, round and round.
        function newsTicker() {
            var scroller = document.getElementById('divScroller'), news = document.getElementById('divData');
            if (!news || news.style.transform) return;
            var x = scroller.offsetWidth;
            news.style.transform = 'translateX(' + x + 'px)';
            scroller.style.overflow = 'hidden';
            news.style.cssText += ';display: inline-block; white-space: nowrap;';
            setInterval(function () {
                x = x < -news.offsetWidth ? scroller.offsetWidth : x - 2;
                news.style.transform = 'translateX(' + x + 'px)';
            }, 30);
        }

        // Plays the page's alert sound.
        function soundDisp() {
            var sound = document.querySelector('#AudioDiv audio');
            sound.currentTime = 0;
            var playing = sound.play();
            if (playing) playing.catch(function () { });
        }
    </script>
</head>
<body onload="TriggerClick();">

    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManger1" runat="server">
    </asp:ScriptManager>

    <input type="hidden" id="hdnTokengenType" runat="server" />
        <input type="hidden" id="hdnRVStartToken" runat="server" />
        <input type="hidden" id="hdnNRStartToken" runat="server" />
        <input type="hidden" id="hdnBRStartToken" runat="server" />
        <asp:UpdateProgress ID="UpdateProgess1" runat="server">
            <ProgressTemplate>
           <!--  <div class="divLoadStatus">
                 Processing.. Please Wait...  

                </div>-->
            </ProgressTemplate>
        </asp:UpdateProgress>
        <div id="KioskTableDiv" class="InnTable" style="padding: 0px; overflow: hidden; height: 550px;">
            <img src="img/KioskBackground.png" id="KioskBackImg" />
                <asp:UpdatePanel ID="updPanel1" runat="server" UpdateMode="Conditional">
         <ContentTemplate> 
            <table style="width: 100%;" border="0" cellspacing="0" cellpadding="0">
                <tbody>
                    <tr>
                        <td style="width:33%;" valign="top">
                            <!--New Registration-->
                            <div class="KioskBtnDiv" >
                                <div class="KioskBtnDivspan" style="height: 100px;">
                                    <span class="KioskNote" id="SPNRToken" runat="server"><b>Click Here</b><br /><b>Who are new in Hospital</b></span>
                                        </div>
                                        <div class="divKioskText" id="divNRCount" runat="server">Nil</div>
                                        <input type="hidden" id="hdnNRCount" runat="server" />
                            </div>
                          
                        </td>
                         <td style="width:33%;" valign="top">
                            <!---Revisit-->
                            <div class="KioskBtnDiv">
                                <div class="KioskBtnDivspan" style="height: 100px;">
                                    <span class="KioskNote" id="SPRVToken" runat="server"><b>Click Here </b><br /><b>Who had visited earlier</b></span>
                                        </div>
                                        <div class="divKioskText" id="divRVCount" runat="server">Nil</div>
                                        <input type="hidden" id="hdnRVCount" runat="server" />
                            </div>         
                        </td>
                         <td style="width:33%;" valign="top">
                            <!----BR done-->
                            <div class="KioskBtnDiv">
                                <div class="KioskBtnDivspan" style="height: 100px;">
                                    <span class="KioskNote" id="SPBRToken" runat="server"><b>Click Here </b><br /><b>Who already have Appointment</b></span>
                                        </div>
                                        <div class="divKioskText" id="divBRCount" runat="server"> Nil</div>
                                          <input type="hidden" id="hdnBRCount" runat="server" />
                                    </div>
                                     
                                </td>
                            </tr>
                        </tbody>
                    </table>
                    <div id="divItemSelection" runat="server" class="LGBorder" style="height: 500px;
                        overflow: auto; margin-right: 10px; margin-left: 5px;margin-top: 1%;
 border: none;">
                    </div>
                     <input type="button" id="btnrefreshs" runat="server" style="display:none;" />
                       <input type="button" id="btnAddToken" runat="server" style="display:none;" />
                    
                    <input type="hidden" id="txtslnos" runat="server"/>
                    <input type="hidden" id="txtmsgslno" runat="server"/>
                        <div class="cssNoContent" id="infodiv" runat="server" style="margin-top: 59px; display: none">
              <!--  No Token Found ! -->
            </div>
                </ContentTemplate>
                    </asp:UpdatePanel>
        </div>
    </div>
    <div style="width: 100%;" class="TickerNews theme2" id="divScroller" runat="server">
        <div class="ti_wrapper">
            <div class="ti_slide">
                <div class="ti_content">
                    <div id="divData" runat="server" class=" ti_news">
                       
                    </div>
                </div>
            </div>
        </div>
    </div>
    </form>
    <div id="AudioDiv" runat="server">
    <audio class="audioDemo" autoplay>
      <source src="Audio/Alert.wav" type="audio/wav">
    Your browser does not support the audio element.
    </audio>
    </div>
    <input type="button" id="btnNRCreate" runat="server" style="display:none"/>
    <input type="button" id="btnRVCreate" runat="server" style="display:none"/>
    <input type="button" id="btnBRCreate" runat="server" style="display:none"/>
      <iframe id="CallingPageDiv" style="width: 600px; height: 500px; border: 0px; display: none"></iframe>
</body>
</html>
