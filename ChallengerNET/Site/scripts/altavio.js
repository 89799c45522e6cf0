/*
 * altavio.js: the site's own client functions that its pages call (written from their callers in
 * the markup and in the scripts the code-behinds send): the main shell's tabs and frame, pop-ups,
 * alerts, postbacks and the device buttons of the pop-ups and dashboard widgets.
 * Plain script; the device buttons hand over $(this), so their pages load jQuery first.
 */

var altavioLocale = 'DE';
var altavioRoot = '/Visi2/';

/* ---- helpers ---- */

// A text the code-behind sent through Visi2Helper.UrlEncode ("+" for blanks).
function altavioDecode(text) {
    if (text === undefined || text === null) return '';
    text = String(text);
    try {
        return decodeURIComponent(text.replace(/\+/g, ' '));
    } catch (e) {
        return text;
    }
}

// The element of a jQuery object or the element itself.
function altavioElement(el) {
    return el && el.jquery ? el[0] : el;
}

// Calls a page method (ScriptManager's JSON form) and hands its answer ("d") to done.
function altavioPageMethod(url, args, done) {
    var xhr = new XMLHttpRequest();
    xhr.open('POST', url, true);
    xhr.setRequestHeader('Content-Type', 'application/json; charset=utf-8');
    xhr.onreadystatechange = function () {
        if (xhr.readyState !== 4) return;
        var answer = null;
        if (xhr.status === 200 && xhr.responseText) {
            try { answer = JSON.parse(xhr.responseText).d; } catch (e) { answer = null; }
        }
        if (done) done(answer, xhr.status);
    };
    xhr.send(JSON.stringify(args || {}));
}

// The first element of the selector after the button (the page's nesting is not to be relied on).
function altavioNextOf(button, selector) {
    var el = altavioElement(button), all = document.querySelectorAll(selector);
    for (var i = 0; i < all.length; i++) {
        if (el.compareDocumentPosition(all[i]) & (Node.DOCUMENT_POSITION_FOLLOWING | Node.DOCUMENT_POSITION_CONTAINED_BY)) return all[i];
    }
    return null;
}

// An address as the calling page means it (relative to that page).
function altavioAbsoluteUrl(url) {
    var a = document.createElement('a');
    a.href = url;
    return a.href;
}

/* ---- pop-ups: an absolutely placed frame over the page ---- */

function altavioOpenPopUp(url, width, height, x, y, kind) {
    width = parseInt(width, 10) || 500;
    height = parseInt(height, 10) || 300;
    var div = document.createElement('div');
    div.className = 'altavio-popup altavio-popup-' + kind;
    var left = (x !== undefined && x !== null && x !== '') ? parseInt(x, 10) : Math.max(0, (window.innerWidth - width) / 2);
    var top = (y !== undefined && y !== null && y !== '') ? parseInt(y, 10) : Math.max(0, (window.innerHeight - height) / 2);
    div.style.cssText = 'position:fixed;z-index:' + (10000 + document.querySelectorAll('.altavio-popup').length) +
        ';left:' + left + 'px;top:' + top + 'px;width:' + width + 'px;height:' + height + 'px;background:#fff;border:1px solid #888;';
    var frame = document.createElement('iframe');
    frame.setAttribute('frameborder', '0');
    frame.style.cssText = 'width:100%;height:100%;border:0;';
    frame.src = url;
    div.appendChild(frame);
    document.body.appendChild(div);
    return div;
}

// Closes the last pop-up of this page, else the pop-up this page is shown in, else the main one.
function altavioClosePopUp() {
    var open = document.querySelectorAll('.altavio-popup');
    if (open.length > 0) {
        altavioDropPopUp(open[open.length - 1]);
        return;
    }
    var frame = window.frameElement;
    if (frame && frame.parentNode && /\baltavio-popup\b/.test(frame.parentNode.className)) {
        altavioDropPopUp(frame.parentNode);
        return;
    }
    if (window.top !== window && window.top.altavioClosePopUp) window.top.altavioClosePopUp();
}

// A pop-up's box is hidden at once and removed once the script that closed it from inside has run on: the
// rest of that script (parent.__doPostBack, top.setTab, ...) still reaches the pages through its frame.
function altavioDropPopUp(div) {
    div.className = '';
    div.style.display = 'none';
    setTimeout(function () { if (div.parentNode) div.parentNode.removeChild(div); }, 0);
}

// A pop-up over the page that calls it.
function showPopUp(url, width, height, x, y) {
    altavioOpenPopUp(url, width, height, x, y, 'page');
    return false;
}

// A pop-up over the main shell, in place of the one open there; its address counts from the calling page.
function showMainPopUp(url, width, height, x, y) {
    url = altavioAbsoluteUrl(url);
    if (window.top !== window && window.top.showMainPopUp) return window.top.showMainPopUp(url, width, height, x, y);
    var open = document.querySelectorAll('.altavio-popup-main');
    for (var i = 0; i < open.length; i++) altavioDropPopUp(open[i]);
    altavioOpenPopUp(url, width, height, x, y, 'main');
    return false;
}

// A pop-up of the media page's panels at the given place.
function showPopUpPanel(qoh, url, x, y) {
    altavioOpenPopUp(url, 400, parseInt(qoh, 10) || 300, x, y, 'page');
}

// The media page: in the shell, the page of its content frame.
function altavioMediaPage() {
    var frame = document.getElementById('Anzeige');
    return frame && frame.contentWindow && frame.contentWindow.altavioMediaPostBack ? frame.contentWindow : window;
}

// A media entry's pop-up (over the shell) hands its Play, Play+ or search pattern to the media page's postback.
function mediaEntryMainClick(metadata) { altavioMediaPage().altavioMediaPostBack(metadata, 'MainClick'); }
function mediaEntryPlayPlusClick(metadata) { altavioMediaPage().altavioMediaPostBack(metadata, 'PlayPlus'); }
function setNewSearchPattern(pattern) { altavioMediaPage().mediaSearchPatternPostBack(pattern); }

// The map's device pop-up (a map pop-up page hands on to another one).
function showPopup(url, width, height) {
    var open = document.querySelectorAll('.altavio-popup');
    if (open.length > 0 && !width) {
        width = open[open.length - 1].offsetWidth;
        height = open[open.length - 1].offsetHeight;
        altavioClosePopUp();
    }
    altavioOpenPopUp(url, width, height, null, null, 'map');
}

function hidePopUp() { altavioClosePopUp(); }
function hideMainPopUp() { altavioClosePopUp(); }
function hidePopup() { altavioClosePopUp(); }

// A map pop-up page asks for its own size.
function resizeMainPopUp(width, height, x, y, center) {
    var open = document.querySelectorAll('.altavio-popup');
    if (open.length === 0) return;
    var div = open[open.length - 1];
    div.style.width = width + 'px';
    div.style.height = height + 'px';
    if (center) {
        div.style.left = Math.max(0, (window.innerWidth - width) / 2) + 'px';
        div.style.top = Math.max(0, (window.innerHeight - height) / 2) + 'px';
    }
}

// The relation pop-up asks for more room (its first argument is null): the open pop-up takes the size, centred.
function resizePopup(popup, width, height) {
    resizeMainPopUp(width, height, null, null, true);
}

/* ---- alerts, questions, postbacks, loading ---- */

// Asks; on yes calls callback(argument).
function altavioConfirmClientCallback(el, message, unused, callback, argument) {
    if (window.confirm(altavioDecode(message) || '?')) callback(argument);
    return false;
}

function altavioAlert(message, title, callback) {
    window.alert(altavioDecode(message));
    if (typeof callback === 'function') callback();
    return false;
}

// Asks; on yes the button does what it does without the question (its postback).
function altavioConfirm(button, message) {
    if (!window.confirm(altavioDecode(message))) return false;
    var el = altavioElement(button);
    el.onclick = null;
    el.removeAttribute('onclick');
    // Not from inside its own click: the browser ignores that one.
    setTimeout(function () { el.click(); }, 0);
    return false;
}

// Asks; yes clicks the first button, no the second (each its postback). A startup script: it asks once the page
// has loaded and no partial postback is under way, as a postback sent before is lost.
function confirmRestart(yesButton, message, noButton) {
    var ask = function () {
        var prm = window.Sys && Sys.WebForms ? Sys.WebForms.PageRequestManager.getInstance() : null;
        if (document.readyState !== 'complete' || prm && prm.get_isInAsyncPostBack()) {
            setTimeout(ask, 100);
            return;
        }
        var el = altavioById(window.confirm(altavioDecode(message)) ? yesButton : noButton);
        if (el) el.click();
    };
    setTimeout(ask, 0);
    return false;
}

function jPrompt(message, value, title, callback) {
    var answer = window.prompt(altavioDecode(message), value || '');
    if (typeof callback === 'function') callback(answer);
}

// Posts the page back; in the shell, the page of its content frame.
function manualPostBack() {
    var frame = document.getElementById('Anzeige');
    if (frame && frame.contentWindow && frame.contentWindow.__doPostBack) {
        frame.contentWindow.__doPostBack('', '');
    } else {
        __doPostBack('', '');
    }
}

function showAnimatedLoading() {
    var img = window.top.document.getElementById('AniamtedLoading');
    if (img) img.style.display = 'block';
    return true;
}

// The error page shown by itself (not in the shell's frame) gets a plain white page.
function updateBackgroundIfStandalone() {
    if (window.top === window) document.body.style.backgroundColor = '#fff';
}

/* ---- the main shell (Main.aspx): tabs and the content frame ---- */

function setLocale(locale) {
    altavioLocale = locale;
}

function altavioFrame() {
    return window.top.document.getElementById('Anzeige');
}

// The content frame fills the window below the menu.
function resizeIFrame() {
    var frame = altavioFrame();
    if (!frame) return;
    var rect = frame.getBoundingClientRect();
    frame.style.width = Math.max(200, window.innerWidth - rect.left - 4) + 'px';
    frame.style.height = Math.max(400, window.innerHeight - rect.top - 4) + 'px';
}

function contentChangedInIFrame() {
    var img = document.getElementById('AniamtedLoading');
    if (img) img.style.display = 'none';
    resizeIFrame();
}

// A page's own frame (the media page's panel) takes the height of the page it shows.
function contentChangedInIFrameByIDs(frameId) {
    var frame = document.getElementById(frameId);
    try {
        if (frame && frame.contentWindow.document.body) frame.style.height = frame.contentWindow.document.body.scrollHeight + 'px';
    } catch (e) {
        // a page from elsewhere keeps its size
    }
}

function setUrlOfCurrentIframe(url) {
    var frame = altavioFrame();
    if (frame) {
        frame.src = url;
    } else {
        window.location.href = url;
    }
}

function setUrlWithoutTabs(url) {
    setUrlOfCurrentIframe(url);
}

// Shows the sub menu of a main tab and opens its chosen (else its first shown) entry.
function setTab(tab) {
    var menus = document.querySelectorAll('.MainMenuElement');
    for (var i = 0; i < menus.length; i++) {
        var input = menus[i].querySelector('input');
        var name = input ? input.value : '';
        var sub = document.getElementById(name);
        var on = name === tab;
        menus[i].className = menus[i].className.replace(/\bMainMenuElement(On|Off)\b/, '') + (on ? ' MainMenuElementOn' : ' MainMenuElementOff');
        if (sub) sub.style.display = on ? '' : 'none';
    }
    document.cookie = 'Visi2MainTab=' + encodeURIComponent(tab) + '; path=/';
    var box = document.getElementById(tab + 'Tabs');
    if (!box) return;
    var entry = box.querySelector('.SubMenu_Element.SubmenuOn') || box.querySelector('.SubMenu_Element:not(.Hidden)');
    if (entry) altavioOpenEntry(entry);
}

// Opens the page of a sub menu entry (given by its id, or by its address alone).
function setTab2(tab, url, id) {
    var entry = id ? document.getElementById(id) : null;
    if (entry) {
        altavioOpenEntry(entry, url);
    } else if (url) {
        setUrlOfCurrentIframe(url);
    }
}

function altavioOpenEntry(entry, url) {
    var all = document.querySelectorAll('.SubMenu_Element');
    for (var i = 0; i < all.length; i++) {
        all[i].className = all[i].className.replace(/\bSubmenu(On|Off)\b/, all[i] === entry ? 'SubmenuOn' : 'SubmenuOff');
    }
    if (!url) {
        var hidden = entry.querySelector('input[name="Url"]');
        url = hidden ? hidden.value : '';
    }
    if (url) setUrlOfCurrentIframe(url);
}

// The shell's clock format and language (kept for the pages that show a date), and its periodic lock check.
function initPeriodicMethods(format, locale) {
    window.altavioClockFormat = format;
    if (locale) altavioLocale = locale;
    // The screen lock (SetSecurity's lock button): while it holds, the shell shows the lock page.
    var askLock = function () {
        altavioPageMethod(altavioRoot + 'Panels/Computer/Main/AjaxUpdate.aspx/IsVisiLocked', {}, function (locked) {
            if (locked === true) window.top.location.href = altavioRoot + 'Panels/Computer/Assistants/Security/Locking.aspx';
        });
    };
    askLock();
    setInterval(askLock, 5000);
}

function logout(cloudUrl) {
    if (window.PageMethods && PageMethods.Logout) {
        PageMethods.Logout(function () { window.top.location.href = cloudUrl || altavioRoot; });
    } else {
        window.top.location.href = cloudUrl || altavioRoot;
    }
}

document.addEventListener('click', function (e) {
    var entry = e.target.closest ? e.target.closest('.SubMenu_Element') : null;
    if (entry && document.getElementById('Anzeige')) altavioOpenEntry(entry);
});

/* ---- device buttons of the pop-ups and dashboard widgets (WidgetAjax.aspx) ---- */

var altavioWidgetAjax = altavioRoot + 'Panels/Computer/Dashboard/WidgetAjax.aspx/';

// The widget's box: the element with the device's type and entryName.
function altavioWidget(button) {
    var el = altavioElement(button);
    while (el && !(el.getAttribute && el.getAttribute('entryname') !== null)) el = el.parentNode;
    return el;
}

// The widget kinds as WidgetAjax.aspx names them (HBDashboard.WidgetType) where the box names them otherwise.
var altavioWidgetTypes = { shutter: 'Rolladen', alarm: 'AlarmZone', attendsim: 'Anwesend', audioplayer: 'Tube' };

function altavioWidgetCall(method, panel, value, done) {
    var type = panel.getAttribute('type');
    var data = { type: altavioWidgetTypes[type.toLowerCase()] || type, entryName: panel.getAttribute('entryname') };
    if (value !== undefined) data.value = String(value);
    altavioPageMethod(altavioWidgetAjax + method, { data: JSON.stringify(data) }, done);
}

// Shows the state the device reports on its box (data-state) and marks the button of that state.
function altavioShowState(panel, state) {
    if (!panel) return;
    panel.setAttribute('data-state', state);
    var buttons = panel.querySelectorAll('.on, .off, .heat, .cool, .up, .down, .stop, .valueDiv');
    for (var i = 0; i < buttons.length; i++) {
        var b = buttons[i];
        var active = (state === 'true' && /\bon\b/.test(b.className)) || (state === 'false' && /\boff\b/.test(b.className));
        b.style.opacity = (state === 'true' || state === 'false') ? (active ? '1' : '0.5') : '';
        if (/\bvalueDiv\b/.test(b.className)) {
            var label = b.querySelector('span');
            if (label && state !== undefined && state !== null) label.textContent = state;
        }
    }
}

function altavioSetWidgetValue(button, value) {
    var panel = altavioWidget(button);
    if (!panel) return false;
    altavioWidgetCall('SetValue', panel, value, function (answer) {
        if (answer && answer.indexOf('[ERR]') === 0) altavioAlert(answer);
        altavioUpdateWidget(panel);
    });
    return false;
}

function altavioUpdateWidget(panel) {
    altavioWidgetCall('UpdateWidget', panel, undefined, function (answer) {
        if (answer !== null && answer !== '[OK]' && answer.indexOf('[ERR]') !== 0) altavioShowState(panel, answer);
    });
}

function altavioInitWidget(panelId, state) {
    var panel = document.getElementById(panelId);
    if (!panel) return;
    if (state !== undefined) {
        altavioShowState(panel, String(state));
    } else {
        altavioUpdateWidget(panel);
    }
}

function SetRelaisValue(button, on) { return altavioSetWidgetValue(button, on ? 'true' : 'false'); }
function SetShutterValue(button, value) { return altavioSetWidgetValue(button, value); }
function SetSceneValue(button, value) { return altavioSetWidgetValue(button, value); }
function SetAttendSimValue(button, value) { return altavioSetWidgetValue(button, value); }
function SetAlarmValue(button, value) { return altavioSetWidgetValue(button, value); }

// Heat/cool: the director's value half a degree up or down.
function SetDirectorValue(button, value) {
    var panel = altavioWidget(button);
    if (!panel) return false;
    altavioWidgetCall('UpdateWidget', panel, undefined, function (answer) {
        var now = parseFloat(String(answer).replace(',', '.'));
        if (isNaN(now)) return;
        altavioSetWidgetValue(button, now + (value === 'heat' ? 0.5 : -0.5));
    });
    return false;
}

function InitRelais(panelId, state) { altavioInitWidget(panelId, state); }
function InitDimmer(panelId) { altavioInitWidget(panelId); }
function InitShutter(panelId) { altavioInitWidget(panelId); }
function InitDirector(panelId) { altavioInitWidget(panelId); }
function InitAlarm(panelId, state) { altavioInitWidget(panelId, state); }
function InitMeteo(panelId) { altavioInitWidget(panelId); }
function InitScene(panelId) { altavioInitWidget(panelId); }
function InitAudio(panelId) { altavioInitWidget(panelId); }
function InitAttendSim(panelId, state) { altavioInitWidget(panelId, state); }
function InitMemo(panelId) { altavioInitWidget(panelId); }

/* ---- the slider control (UserControls/Slider.ascx): a click on its bar, or on its left or right
   button, sets its value (ActValue) and posts its hidden click button ---- */

function initSlider(id, min, max, step, stepIntervalMs, unit, alignment, isColor, hasClick, hasProgress) {
    var div = document.getElementById(id);
    if (!div) return;
    div.altavioSlider = { min: min, max: max, step: step || 1, unit: unit };
    var bar = div.querySelector('.slider-container');
    var post = function (value) {
        value = Math.max(Math.min(min, max), Math.min(Math.max(min, max), Math.round(value / div.altavioSlider.step) * div.altavioSlider.step));
        setActValue(id, value);
        var button = div.querySelector('.slider-buttonclick');
        if (hasClick && button) button.click();
    };
    var actual = function () { return parseFloat(div.querySelector('.slider-actvalue input').value) || 0; };
    if (bar) bar.addEventListener('click', function (e) {
        var rect = bar.getBoundingClientRect();
        post(min + (max - min) * (alignment == 'topdown' ? (e.clientY - rect.top) / rect.height
            : alignment == 'bottomup' ? (rect.bottom - e.clientY) / rect.height : (e.clientX - rect.left) / rect.width));
    });
    var left = div.querySelector('.slider-leftbutton');
    var right = div.querySelector('.slider-rightbutton');
    if (left) left.addEventListener('click', function () { post(actual() - div.altavioSlider.step); });
    if (right) right.addEventListener('click', function () { post(actual() + div.altavioSlider.step); });
    setActValue(id, actual());
}

function setActValue(id, value) {
    var div = document.getElementById(id);
    if (!div || value === '' || value === undefined) return;
    var s = div.altavioSlider || { min: 0, max: 100, unit: '%' };
    div.querySelector('.slider-actvalue input').value = value;
    var display = div.querySelector('.slider-display');
    if (display) display.textContent = value + (s.unit || '');
    var progress = div.querySelector('.slider-progress');
    if (progress) progress.style.width = (100 * (value - s.min) / ((s.max - s.min) || 1)) + '%';
}

/* ---- functions the pages' load scripts call ---- */

// The smart icon's preview (ConfigTabVisualisation, SceneElementControl): the picture its address draws.
function updateElement(divId, url) {
    var div = document.getElementById(divId);
    if (!div) return;
    var img = document.createElement('img');
    img.src = url;
    div.innerHTML = '';
    div.appendChild(img);
}

// The processor page (VisuProcessor): its countdown label counts down from seconds ("00.0"); when it
// runs out, the page's timer ticks at once, as on its own tick. A new call replaces a running countdown.
function UpdateRemaining(seconds) {
    clearInterval(window.altavioRemaining);
    var end = new Date().getTime() + seconds * 1000;
    window.altavioRemaining = setInterval(function () {
        var left = Math.max(0, (end - new Date().getTime()) / 1000).toFixed(1);
        $('.CountDownLabelClass').text(left.length < 4 ? '0' + left : left);
        if (left > 0) return;
        clearInterval(window.altavioRemaining);
        Sys.Application.getComponents().forEach(function (c) {
            if (c instanceof Sys.UI._Timer) { c._stopTimer(); c._raiseTick(); }
        });
    }, 100);
}

// Refreshes an update panel (given by its client id) every ms milliseconds.
function initTabAutoUpdate(tabIndex, updatePanelClientId, ms) {
    if (!window.Sys || !Sys.WebForms) return;
    var prm = Sys.WebForms.PageRequestManager.getInstance();
    var i = (prm._updatePanelClientIDs || []).indexOf(updatePanelClientId);
    if (i < 0) return;
    var uniqueId = prm._updatePanelIDs[i];
    setInterval(function () {
        if (!prm.get_isInAsyncPostBack()) __doPostBack(uniqueId, '');
    }, ms);
}

// The tab list's scroll buttons, the system table's layout and the tooltips follow the browser's own.
function updateScrollButtonsTab() {
}

// The assisted element editor's save and close: no overlay blocks the page under its pop-up here.
function hideContentBlocked() {
}

function contentTableViewAdjust() {
}

function initTooltips() {
}

// The list control UserControls/AnimatedListElements.ascx: a click on an entry of an initialised list
// selects it (its value into the list's ActValue) and posts the list's hidden button, unless the list
// was initialised with postBack false (a chooser the page's Save reads, the graph's time span, which
// the graph asks for itself). The click is taken at the document, so entries a partial postback
// redraws take it too. An entry with no text and no size (its text a resource) shows its value.
var altavioAnimatedLists = {};

function InitAnimatedList(panel, unused, postBack) {
    panel = typeof panel === 'string' ? document.getElementById(panel) : panel;
    if (panel && panel.id) altavioAnimatedLists[panel.id] = postBack === false ? 'select' : 'post';
    altavioNameAnimatedListEntries();
}

function altavioNameAnimatedListEntries() {
    for (var id in altavioAnimatedLists) {
        var panel = document.getElementById(id);
        var entries = panel ? panel.querySelectorAll('.AnimatedListEntry_Element') : [];
        for (var i = 0; i < entries.length; i++) {
            var label = entries[i].querySelector('span');
            if (label && !entries[i].textContent.trim() && !(entries[i].offsetWidth && entries[i].offsetHeight)) label.textContent = entries[i].getAttribute('value');
        }
    }
}

document.addEventListener('click', function (e) {
    var entry = e.target.closest ? e.target.closest('.AnimatedListEntry_Element') : null;
    var panel = entry ? entry.closest('.AnimatedList') : null;
    if (!panel || !altavioAnimatedLists[panel.id]) return;
    var value = entry.getAttribute('value');
    altavioMarkAnimatedList(panel, value);
    panel.querySelector('input[id$=_ActValue]').value = value;
    if (altavioAnimatedLists[panel.id] === 'select') {
        if (window.altavioGraphTimeSpan) altavioGraphTimeSpan(panel, value);
        return;
    }
    var button = panel.querySelector('input[id$=_ButtonClick]');
    if (button) button.click();
});

function altavioMarkAnimatedList(panel, value) {
    var entries = panel.querySelectorAll('.AnimatedListEntry_Element');
    for (var i = 0; i < entries.length; i++) {
        var on = entries[i].getAttribute('value') === value;
        entries[i].classList.toggle('ElementOn', on);
        entries[i].classList.toggle('ElementOff', !on);
    }
}

// Marks in each list the entry its ActValue names (the server writes an entry's id with "_" as "PlaceHolder").
function UpdateSelectionBasedOnHiddenField() {
    var lists = document.querySelectorAll('.AnimatedList');
    for (var i = 0; i < lists.length; i++) {
        var actValue = lists[i].querySelector('input[id$=_ActValue]');
        if (actValue) altavioMarkAnimatedList(lists[i], actValue.value.replace(/_/g, 'PlaceHolder'));
    }
}

/* ---- the new-device assistant (InsertElement/InsertNewElements.aspx, FoundDevice.ascx): a found
   device is inserted, hidden, shown again or asked to identify itself through AjaxInsertElement.aspx,
   on the map and at the place the page was opened for ---- */

function altavioInsertData(interfaceName, deviceName, displayName) {
    var field = function (id) { var el = document.getElementById(id); return el ? el.value : ''; };
    return {
        InterfaceName: interfaceName, DeviceName: deviceName, DisplayName: displayName,
        Map: field('InsertNewElementsHiddenMap'), PosX: field('InsertNewElementsHiddenPosX'), PosY: field('InsertNewElementsHiddenPosY')
    };
}

function altavioInsertCall(method, interfaceName, deviceName, displayName) {
    var data = altavioInsertData(interfaceName, deviceName, displayName);
    altavioPageMethod(altavioRoot + 'Panels/Computer/Assistants/InsertElement/AjaxInsertElement.aspx/' + method, { data: JSON.stringify(data) }, function (answer) {
        if (answer) {
            altavioAlert(answer);
        } else if (method === 'InsertDevice') {
            window.location.reload();
        }
    });
}

// The page's basic and expert modes: the entries of the other mode are hidden.
var allowBasic = 0, allowExpert = 1, _activeMode = allowBasic, _showAllDevices = false;

function changeMode() {
    var expert = _activeMode === allowExpert;
    var show = function (selector, on) {
        var list = document.querySelectorAll(selector);
        for (var i = 0; i < list.length; i++) list[i].style.display = on ? '' : 'none';
    };
    show('.showInAdvancedMode', expert);
    show('.showInBasicMode', !expert);
}

document.addEventListener('DOMContentLoaded', function () {
    if (document.getElementById('InsertNewElementsHiddenMap')) changeMode();
});

function CallInsertDevice(interfaceName, deviceName, displayName) { altavioInsertCall('InsertDevice', interfaceName, deviceName, displayName); }
function CallHideDevice(interfaceName, deviceName) { altavioInsertCall('HideDevice', interfaceName, deviceName); }
function CallUnhideDevice(interfaceName, deviceName) { altavioInsertCall('UnhideDevice', interfaceName, deviceName); }
function CallIdentifyDevice(interfaceName, deviceName) { altavioInsertCall('IdentifyDevice', interfaceName, deviceName); }

// The expert mode's "insert the selected devices" (the page's own CallInsertDeviceForAllSelected splits each id at
// "_" and hands "btnNewElementMulti~<interface>~<device>" to UserControlMethodParam): the ticked cards' names, each
// escaped so that a "_" in a name stays inside its part.
function altavioInsertId(name) {
    return encodeURIComponent(name).replace(/_/g, '%5F');
}

function GetDeviceIdsForSelectedCards() {
    var ids = [];
    var cards = document.querySelectorAll('.deviceEntry');
    for (var i = 0; i < cards.length; i++) {
        var box = cards[i].querySelector('.ChkBoxClass input, input.ChkBoxClass');
        if (box && box.checked) {
            ids.push(altavioInsertId(cards[i].getAttribute('data-interfacename')) + '_' + altavioInsertId(cards[i].getAttribute('data-devicename')));
        }
    }
    return ids;
}

// One device through AjaxInsertElement.aspx/InsertMultipleDevices, with the name its card's text box holds; then
// the answer's script (UserControlMethodResponse); the page shows what is left once every call has answered.
var altavioInsertPending = 0, altavioInsertFailed = false;

function UserControlMethodParam(command, async, onOk, onFail) {
    var part = command.split('~');
    var interfaceName = decodeURIComponent(part[1]), deviceName = decodeURIComponent(part[2]);
    var displayName = '';
    var cards = document.querySelectorAll('.deviceEntry');
    for (var i = 0; i < cards.length; i++) {
        if (cards[i].getAttribute('data-interfacename') === interfaceName && cards[i].getAttribute('data-devicename') === deviceName) {
            var box = cards[i].querySelector('input[type=text]');
            displayName = box ? box.value : '';
        }
    }
    altavioInsertPending++;
    altavioPageMethod(altavioRoot + 'Panels/Computer/Assistants/InsertElement/AjaxInsertElement.aspx/InsertMultipleDevices',
        { data: JSON.stringify([altavioInsertData(interfaceName, deviceName, displayName)]) }, function (answer, status) {
            new Function(status === 200 && !answer ? onOk : onFail)();
            if (--altavioInsertPending > 0) return;
            if (altavioInsertFailed) altavioAlert(answer || String(status));
            window.location.reload();
        });
}

function UserControlMethodResponse(response) {
    if (/~Fail$/.test(response)) altavioInsertFailed = true;
}

/* ---- the function wizard (FunctionWizards/NewAssistant.aspx) over the shell: the program text
   travels through the session (Main/AjaxUpdate.aspx SetStringToSession, GetStringFromSession) ---- */

var altavioWizardTarget = null;
var altavioSessionAjax = altavioRoot + 'Panels/Computer/Main/AjaxUpdate.aspx/';

function altavioShowWizard(textbox, returnType) {
    altavioWizardTarget = textbox;
    altavioPageMethod(altavioSessionAjax + 'SetStringToSession', { s: textbox.value }, function (id) {
        if (!id) return;
        showMainPopUp(altavioRoot + 'Panels/Computer/FunctionWizards/NewAssistant.aspx?TargetId=' + encodeURIComponent(id) +
            (returnType ? '&TargetType=' + returnType : ''), 1000, 650);
    });
    return false;
}

function showFunctionWizard(textbox) { return altavioShowWizard(textbox); }
function showStringExpressionWizard(textbox) { return altavioShowWizard(textbox, 'string'); }
function showIntExpressionWizard(textbox) { return altavioShowWizard(textbox, 'int'); }
function showFloatExpressionWizard(textbox) { return altavioShowWizard(textbox, 'float'); }
function showBoolExpressionWizard(textbox) { return altavioShowWizard(textbox, 'bool'); }

// The wizard saved: its program into the text box it was opened for.
function saveAndHideFunctionWizard(id) {
    altavioPageMethod(altavioSessionAjax + 'GetStringFromSession', { id: id }, function (text) {
        if (altavioWizardTarget && text !== null) altavioWizardTarget.value = text;
        hideFunctionWizard(id);
    });
}

function hideFunctionWizard(id) {
    altavioPageMethod(altavioSessionAjax + 'DeleteStringFromSession', { id: id });
    hideMainPopUp();
}

// The panel element editor (Panel/EditItem.aspx): a choice from the button's direct-connect list
// goes into its pressed-state text box.
function BindEvents() {
    var list = document.querySelector('select[id$=_ButtonPressedDirectConnect]');
    var box = document.querySelector('input[id$=_ButtonPressedTextBox]');
    if (list && box) list.addEventListener('change', function () { box.value = list.value; });
}

// The configuration page opened on one of its tabs (Config.master, ?selectedTab=n): that tab in view.
function selectTabWhenLoaded(index) {
    var links = document.querySelectorAll('a[href$="_DivTab"]');
    var tab = links[index] ? document.getElementById(links[index].getAttribute('href').substring(1)) : null;
    if (tab) tab.scrollIntoView();
}

/* ---- rooms: the rooms assistant's map entries (Assistants/Rooms/MapEntry.ascx, RoomEntry.ascx) and the room
   choice of the configuration pages (UserControls/RoomAssign.ascx, its new room through its save button) ---- */

// A map's button shows or hides its rooms.
function toogleRoomView(button) {
    var box = $(button).closest('.mainMapDiv').find('.roomContainer')[0];
    if (box) box.style.display = box.style.display === 'none' ? '' : 'none';
}

// A room's cancel button: its name as it was.
function resetRoomName(button) {
    var entry = $(button).closest('.roomEntryDiv');
    entry.find('input[type=text]').val(entry.find('.hiddenOrigDiv input').val());
}

// The room choice's "new room" shows the box for its name.
document.addEventListener('change', function (e) {
    var list = e.target;
    if (!list.classList || !list.classList.contains('roomDropDownList')) return;
    var box = $(list).closest('.RoomAssignDiv').find('.addNewRoomDiv')[0];
    if (box) box.style.display = list.value === '{new}' ? '' : 'none';
});

function ClickSave(button) {
    $(button).closest('.RoomAssignDiv').find('.saveBtnDiv input')[0].click();
}

function cancelAddNewRoom(button) {
    var div = $(button).closest('.RoomAssignDiv');
    div.find('.NewRoomTxtBox').val('');
    div.find('.addNewRoomDiv')[0].style.display = 'none';
    div.find('.roomDropDownList').val(div.find('input[type=hidden]').val());
}

/* ---- a device's switch in the sharing list (SharingBoolControl: Sharing.aspx/UpdateSharingEntry) and in the
   attendance simulation's list (AttendSimEntryControl: AttendSim.aspx/UpdateAttendSimEntry); the entry's type,
   name and, for sharing, its service stand in the hidden fields after its switch; the sharing page's section and
   "shared only" buttons ---- */

function findAndUpdate(button) {
    var field = function (name) {
        var div = altavioNextOf(button, '.hiddenContainer' + name);
        return div ? div.querySelector('input') : null;
    };
    var api = field('Api'), value = field('Value');
    var on = /BoolOnButton$/.test(altavioElement(button).id);
    var data = { type: field('Type').value, name: field('Name').value, value: on ? 'true' : 'false' };
    if (api) data.api = api.value;
    altavioPageMethod(api ? 'Sharing.aspx/UpdateSharingEntry' : 'AttendSim.aspx/UpdateAttendSimEntry', { data: JSON.stringify(data) }, function (answer) {
        if (answer === true && value) value.value = data.value;
    });
}

// A section's button (SharingApiControl) shows its <name>Elements list where it is hidden and hides it where it is shown.
function toogleSection(name) {
    $('.' + name + 'Elements').toggle();
}

// "Nur Freigegebene anzeigen" hides the entries whose value field isn't "true" (not shared); the next click shows them.
var altavioSharingOnlyAccess = false;
function toogleDisplayOnlyAccess() {
    altavioSharingOnlyAccess = !altavioSharingOnlyAccess;
    $('.hiddenContainerValue input').each(function () {
        $(this).closest('.b-bot-1-gray').toggle(!altavioSharingOnlyAccess || this.value === 'true');
    });
}

/* ---- the rename and address pop-ups (Assistants/Common) ---- */

// A running program asks before renaming: yes posts the confirmed button.
function confirmRename(buttonId, message) {
    if (window.confirm(altavioDecode(message).replace(/<br\s*\/?>/gi, '\n'))) document.getElementById(buttonId).click();
}

// The address pop-up's tabs (jQuery UI); the shown one is kept in its selected_tab field.
function initTabs() {
    if (!window.jQuery || !jQuery.fn.tabs) return;
    var kept = jQuery('input[id$=_selected_tab]').val();
    jQuery('.tabs').tabs({ active: kept ? parseInt(kept, 10) : (window.selectedTab || 0), activate: tabChanged });
}

function tabChanged() {
    if (!window.jQuery || !jQuery.fn.tabs) return;
    jQuery('input[id$=_selected_tab]').val(jQuery('.tabs').tabs('option', 'active'));
}

// A pressed button of the simple mode (UserControls/Button.ascx) shows pressed until its postback answers.
function toggleButtons(buttonId) {
    var button = document.getElementById(buttonId);
    if (button) button.style.opacity = '0.6';
}

// A message group's new recipient (Messageing.aspx, ConfigTabMessageGroup): its box focused unless false is passed;
// Enter in it presses Add.
function BindTextBox(focus) {
    $('.new-entry-TextBox').each(function () {
        var box = this;
        if (focus !== false) box.focus();
        if (box.altavioBound) return;
        box.altavioBound = true;
        $(box).on('keydown', function (e) {
            if (e.which !== 13) return;
            e.preventDefault();
            var add = altavioNextOf(box, '.AddEntry .altavio-image-button');
            if (add) add.click();
        });
    });
}

/* ---- lists that keep their scroll position over a postback in the page's hidScroll field: the records' table
   (LogAndRecord/Records.aspx: tableDiv), the statistics pop-up's file list and the CSV pop-up (FilePanel, with
   its header TitlePanel), a group's entries (EntriesPanel) ---- */

function altavioById(id) {
    return document.getElementById(id) || document.querySelector('[id$="_' + id + '"]');
}

// After a postback: the list back at the position kept; its scrolling kept from now on.
function fScrollMove(panelId) {
    var panel = panelId ? altavioById(panelId) : null, field = altavioById('hidScroll');
    if (!panel || !field) return;
    panel.scrollTop = parseInt(field.value, 10) || 0;
    panel.onscroll = panel.onscroll || function () { fScroll(panel); };
}

// A list's scrolling (its onscroll): the position kept for fScrollMove.
function fScroll(panel) {
    var field = altavioById('hidScroll');
    if (field) field.value = panel.scrollTop;
}

// The records' top (the calendar and the instances) hidden or shown; while it is hidden the bar TopHidden
// shows it again, and topIsVisible keeps the state.
function toogleTop() {
    var top = jQuery('.calendarMain').parents().has('.InstancesDiv').first(), field = altavioById('topIsVisible');
    var show = top.is(':hidden');
    top.toggle(show);
    jQuery('.TopHidden').toggle(!show);
    if (field) field.value = show ? 'true' : 'false';
}

// Before a record's postback: the table's position kept.
function PreserveScroll(divId, pos) {
    var div = altavioById(divId), field = altavioById('hidScroll');
    if (field) field.value = div ? div.scrollTop : pos;
}

// The CSV pop-up: its header follows the list's sideways scrolling, and the list the header's.
function SetScroll() {
    var list = altavioById('FilePanel'), head = altavioById('TitlePanel'), field = altavioById('hidScroll');
    if (!list) return;
    if (head) head.scrollLeft = list.scrollLeft;
    if (field) field.value = list.scrollTop;
}

function SetScrollTopToLower() {
    var list = altavioById('FilePanel'), head = altavioById('TitlePanel');
    if (list && head) list.scrollLeft = head.scrollLeft;
}

/* ---- the icon chooser (UserControls/IconSelecter.ascx with its IconSelecterPopUp.ascx): a category's button
   shows its icons; an icon's click puts its class (tmi-...) into the chooser that opened the pop-up (its hidden
   SelectedIcon field, which the page saves, and its preview) ---- */

function showIconCategory(button) {
    var box = altavioNextOf(button, '.IconConainter');
    if (box) box.style.display = box.style.display === 'none' ? '' : 'none';
}

function selectedIcon(tile) {
    var el = altavioElement(tile), panel = $(el).closest('.iconMainPanel');
    var icon = (el.className.match(/\btmi-\S+/) || [''])[0];
    panel.find('input[type=hidden]').first().val(icon);
    var trigger = panel.data('triggerSelector');
    var chooser = trigger ? $(trigger).closest('.selectIcon').parent() : $();
    chooser.find('.hiddenSelectedIcon input').val(icon);
    chooser.find('.iconPreview').attr('class', 'iconPreview ' + icon);
    panel.fadeOut();
}

// The icon chooser control (UserControls/Config/IconChooserControl.ascx): its button opens the icon pop-up with the
// icon chosen so far; the pop-up's OK puts the icon chosen there into the control's box, which the page's save stores.
var altavioIconChooserBox = null;

function showIconChooser(textBoxId) {
    altavioIconChooserBox = document.getElementById(textBoxId);
    showPopUp(altavioRoot + 'Panels/Computer/Assistants/Common/PopUpChooseIcon.aspx?housebase=.&picture=' +
        encodeURIComponent(altavioIconChooserBox.value), 500, 420);
    return false;
}

function saveAndHideIconChooser(icon) {
    if (altavioIconChooserBox) altavioIconChooserBox.value = icon;
    altavioClosePopUp();
    return false;
}

/* ---- the new-device assistant: "show all devices" shows the devices the user hid (FoundDevice: hiddenByUser) ---- */

function showAllDevices() {
    _showAllDevices = true;
    var hidden = document.querySelectorAll('.deviceEntry.hiddenByUser');
    for (var i = 0; i < hidden.length; i++) hidden[i].style.display = '';
}

/* ---- the memo page (Assistants/Memo/Memo.aspx): a memo's save and discard buttons (MemoControl) ---- */

// Stores the memo's value (Memo.aspx/SaveMemoChange).
function ReuqestAjaxSave(name, value, panel) {
    altavioPageMethod('Memo.aspx/SaveMemoChange', { memoData: JSON.stringify({ memoName: name, memoValue: value }) });
}

// Puts the memo's stored value back in its box (Memo.aspx/DiscardMemoChange).
function ReuqestAjaxDiscard(name, box, panel) {
    altavioPageMethod('Memo.aspx/DiscardMemoChange', { memoData: JSON.stringify({ memoName: name }) }, function (answer) {
        if (answer !== null) altavioElement(box).value = answer;
    });
}

/* ---- the Hue gateway page (InsertElement/HuePage.aspx): the pairing overlay's cancel closes it ---- */

function HidePairingOverlay() {
    var overlay = document.querySelector('.PageHuePairingOverlay');
    if (overlay) overlay.style.display = 'none';
}

/* ---- the ecology page (Assistants/Ecology/Ecology.aspx): the assistant's answers into the page's boxes, which
   its save button stores. The building year's value is its use per m², the heating's "type;price;emission",
   the electricity's its emission; the bio share counts for gas, the annual performance for a heat pump ---- */

function ApplyAssistantValue() {
    var value = function (id) { var el = document.getElementById(id); return el ? el.value : ''; };
    var set = function (id, v) { var el = altavioById(id); if (el) el.value = v; };
    var setText = function (id, v) { var el = document.getElementById(id); if (el) el.textContent = v; };
    var heater = value('PopUpDropDownBuildingHeater').split(';');
    var bio = heater[0] === 'Gas' ? value('PopUpTextBoxBio') : '0';
    var jaz = heater[0] === 'Wp' ? value('PopUpTextBoxJaz') : '0';
    set('TextBoxEnergyUssageM2', value('PopUpDropDownBuildingYear'));
    set('TextBoxBuildingSize', value('PopUpBuildingSize'));
    if (heater.length === 3) {
        set('TextBoxHeatingCost', heater[1]);
        set('TextBoxCO2Ussage', heater[2]);
    }
    set('HiddenBio', bio);
    setText('LabelBioMix', bio);
    set('HiddenJaz', jaz);
    setText('LabelHeatingJaz', jaz);
    set('EnergyCost', value('PopUpTextBoxEnergyCost'));
    set('TextBoxEnergyEmissions', value('PopUpListBoxTypeOfElectricity'));
}

/* ---- the play area of a media tube (Media/AudioPlay.ascx, in the tube's pop-up PopUpMedia.aspx and on
   Audio.aspx): its buttons go to Audio.aspx's page methods for the tube in its HEntry field (SetCommand
   {what, value, tube}; UpdateSettings and Update tell what is on) ---- */

var altavioAudioAjax = altavioRoot + 'Panels/Computer/Media/Audio.aspx/';

function altavioAudioCall(method, data, done) {
    var entry = document.querySelector('.hiddenFieldEntry input[type=hidden]');
    data.tube = entry ? entry.value : '';
    altavioPageMethod(altavioAudioAjax + method, { data: JSON.stringify(data) }, done);
}

function ajaxSendCommand(what, value) {
    altavioAudioCall('SetCommand', { what: what, value: String(value) });
}

// Play or pause, as the tube plays now (Update: "line1|line2|<nothing plays>|...").
function playMusic() {
    altavioAudioCall('Update', {}, function (answer) {
        var idle = answer ? answer.split('|')[2] === 'True' : true;
        ajaxSendCommand(idle ? 'play' : 'pause', 0);
    });
}

// Mute, shuffle and repeat switch what UpdateSettings reports ("volume|treble|bass|balance|muted|shuffle|repeat").
function altavioAudioToggle(what, index) {
    altavioAudioCall('UpdateSettings', {}, function (answer) {
        var on = answer ? answer.split('|')[index] === 'True' : false;
        ajaxSendCommand(what, on ? 'false' : 'true');
    });
}

function toggleMute() { altavioAudioToggle('mute', 4); }
function toggleShuffle() { altavioAudioToggle('shuffle', 5); }
function toggleRepeat() { altavioAudioToggle('repeat', 6); }

// The sound settings (Audio.aspx's sliders) shown or hidden.
function showSettings() {
    var box = document.getElementById('Settings');
    if (box) box.style.display = box.style.display === 'none' ? '' : 'none';
}

// Audio.aspx's menus: the tube's list of the type (none: its favorites) drawn by LoadAudioControl ("hash|markup", nothing
// where the tube has no such list) into AudioEntries.
function loadAudioEntries(type) {
    altavioAudioCall('LoadAudioControl', { data: '~/Panels/Computer/Media/AudioEntries', type: type }, function (answer) {
        var box = document.getElementById('AudioEntries');
        if (box && answer !== null) box.innerHTML = answer.substring(answer.indexOf('|') + 1);
    });
}

// A list entry (AudioEntry.ascx, "type|id") plays on the tube; SetActPlaying answers "title|subtitle|..." for the play area.
function setActPlaying(name) {
    altavioAudioCall('SetActPlaying', { name: name }, function (answer) {
        var parts = answer ? answer.split('|') : [];
        if (parts.length < 2) return;
        document.getElementById('title').textContent = parts[0];
        document.getElementById('subTitle').textContent = parts[1];
    });
}

// The time-switch assistant's start scripts (TimeAssistant.ascx.cs) and the wake-up tab's time buttons (WakeUpConfigTab.ascx.cs).

// $(...).stripClass('tmi-') takes off each class that starts with the prefix (the icon's class is swapped after it).
if (window.jQuery) {
    jQuery.fn.stripClass = function (prefix) {
        return this.each(function () {
            this.className = jQuery.grep(this.className.split(/\s+/), function (name) { return name.indexOf(prefix) !== 0; }).join(' ');
        });
    };
}

// Centres the assistant's category buttons (ConfigTypeButtons) in their row.
function SetCategoryCenter() {
    var buttons = jQuery('div[id*=_ConfigTypeButtons_Panel]');
    var width = 0;
    buttons.first().css('margin-left', '');
    buttons.each(function () { width += jQuery(this).outerWidth(true); });
    buttons.first().css('margin-left', Math.max(0, (buttons.parent().width() - width) / 2) + 'px');
}

// A wake-up tab's time buttons call adjustTime<its time label's id>(hours, minutes): hours and minutes go round the clock
// each on its own (as the mobile wake-up page's buttons do) and show in the label ("HH : MM") and in the tab's
// HiddenFieldHour and HiddenFieldMinute, which its save reads. The label is looked up by its id at each click: a partial
// postback (a weekday button) replaces it.
function altavioAdjustTime(label, hours, minutes) {
    var tab = function (name) {
        return jQuery('input[id$=_' + name + ']').filter(function () { return label.id.indexOf(this.id.substring(0, this.id.length - name.length)) === 0; })[0];
    };
    var hour = tab('HiddenFieldHour'), minute = tab('HiddenFieldMinute');
    var two = function (value) { return (value < 10 ? '0' : '') + value; };
    hour.value = two(((parseInt(hour.value, 10) || 0) + hours + 24) % 24);
    minute.value = two(((parseInt(minute.value, 10) || 0) + minutes + 60) % 60);
    label.textContent = hour.value + ' : ' + minute.value;
}

if (window.jQuery) {
    jQuery(function () {
        jQuery('span[id$=_LabelTime]').each(function () {
            var label = this;
            window['adjustTime' + label.id] = function (hours, minutes) { altavioAdjustTime(document.getElementById(label.id), hours, minutes); };
        });
    });
}

// A calendar entry's focus (tryToFocus); without the style sheet an empty edit button shows its name.

function tryToFocus(id) {
    var box = document.getElementById(id);
    if (box) box.focus();
}

function altavioNameEditButtons() {
    var buttons = document.querySelectorAll('.NewEditButton');
    for (var i = 0; i < buttons.length; i++) {
        if (buttons[i].offsetHeight || buttons[i].firstChild) continue;
        // Only as wide as its name, so a click on the name is not taken by buttons floated beside it.
        buttons[i].textContent = 'NewEditButton';
        buttons[i].style.display = 'inline-block';
    }
}

// Likewise an icon drawn by its class alone (tmi-...), an empty box without the style sheet: a control that is such an
// icon (the dashboard's settings and widgets' delete buttons, the statistics' "+", a media tube's play area), or such
// an icon whose parent takes the click (the statistics' chart tile), shows its icon's name where it has no width or no
// height, so it can be seen and clicked; the map names its menus' icons likewise (each where its menu entry has no
// size). The name goes after what the icon holds (the statistics' "+" holds its hidden CreateButton).
function altavioNameIcons(icons) {
    icons = icons || document.querySelectorAll('[onclick][class^="tmi-"], [onclick][class*=" tmi-"], [onclick] > [class^="tmi-"], [onclick] > [class*=" tmi-"]');
    for (var i = 0; i < icons.length; i++) {
        var control = icons[i].hasAttribute('onclick') ? icons[i] : icons[i].parentNode;
        if (icons[i].textContent.trim() || (control.offsetWidth && control.offsetHeight)) continue;
        icons[i].appendChild(document.createTextNode(' ' + /\btmi-(\S+)/.exec(icons[i].className)[1] + ' '));
    }
}

document.addEventListener('DOMContentLoaded', function () {
    altavioNameEditButtons();
    altavioNameIcons();
    // Again after each partial postback, which renders its panel's edit buttons and icons anew (a process row's on/off).
    if (window.Sys && Sys.WebForms) Sys.WebForms.PageRequestManager.getInstance().add_endRequest(function () {
        altavioNameEditButtons();
        altavioNameIcons();
        altavioNameAnimatedListEntries();
    });
});

// The desktop time-switch list's entries (TimeSwitch/TimeSwitchEntry.ascx): a click on a switching time
// posts the page back for the entry's update panel with that time, which the list opens in its time
// pop-up; the switch's name and status show once the mouse rests on the entry (the timer in the
// variable time<id> the entry declares), so a press on it still reaches the entry. The whole page is
// posted: Mono's answer to a partial postback names the pop-up's own update panel, which the page
// does not hold yet, and the browser's script refuses it.
function initEntry(divId, panelId) {
    jQuery('#' + divId + ' .icon').click(function () {
        theForm.__EVENTTARGET.value = panelId;
        theForm.__EVENTARGUMENT.value = jQuery(this).text();
        theForm.submit();
    });
}

function showtimestatus(id) {
    clearTimeout(window['time' + id]);
    window['time' + id] = setTimeout(function () { jQuery('#' + id).show(); }, 1000);
}

function hideTimeStatus(id) {
    clearTimeout(window['time' + id]);
    jQuery('#' + id).hide();
}
