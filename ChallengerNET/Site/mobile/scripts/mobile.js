/*
 * mobile.js: the mobile site's own client functions (the Mobile master includes it; altavio.js is not
 * loaded there), written from their callers: the master's start script (initPeriodicMethods, setLocale,
 * initDateFormat), the meteo pop-up's triggerWindowResizeEvent and the page method call the device
 * pop-ups' mobile-map-popups.js makes; the main menu's icons (MenuPointContainer) open their pages,
 * the map's title entries (data-menuid, without their own onclick) post the page back with that map or room chosen, and a
 * device button (ib_mobileButton) runs its single click, its left and right control through
 * ~/Panels/Computer/Map/AjaxUpdate.aspx (SingleClickElement) and shows the state UpdateElements reports.
 */

var altavioLocale = 'DE';
var mobileMapAjax = '/Visi2/Panels/Computer/Map/AjaxUpdate.aspx/';

// The page each main menu icon opens (the tab the page itself stands for).
var mobileMainTabs = {
    IconStar: 'Dashboard.aspx', IconHouse: 'ShowMap.aspx', IconTimer: 'Assistants.aspx', IconEnergy: 'Energy.aspx',
    IconLayers: 'ShowPanel.aspx', IconMusic: 'ShowMedia.aspx', IconMovie: 'ShowVideo.aspx'
};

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

function setLocale(locale) {
    altavioLocale = locale;
}

// The date pickers take the language's date form.
function initDateFormat() {
    if (window.jQuery && jQuery.datepicker) {
        jQuery.datepicker.setDefaults({ dateFormat: altavioLocale === 'DE' ? 'dd.mm.yy' : 'yy-mm-dd' });
    }
}

function triggerWindowResizeEvent() {
    window.dispatchEvent(new Event('resize'));
}

// Binds the menu and the device buttons (again after a partial postback) and keeps the buttons' state current.
function initPeriodicMethods() {
    mobileBind();
    if (window.Sys && Sys.WebForms && !window.mobileBound) {
        window.mobileBound = true;
        Sys.WebForms.PageRequestManager.getInstance().add_endRequest(mobileBind);
    }
    if (!window.mobileTimer) window.mobileTimer = setInterval(mobileUpdateButtons, 5000);
}

function mobileBind() {
    var menus = document.querySelectorAll('.MenuPointContainer');
    for (var i = 0; i < menus.length; i++) {
        var page = mobileMainTabs[menus[i].className.replace('MenuPointContainer', '').trim()];
        if (!page || menus[i].mobileBound) continue;
        menus[i].mobileBound = true;
        menus[i].title = page;
        // Without the style sheet the icon is an empty box: it shows its page's name.
        if (!menus[i].offsetHeight) menus[i].textContent = page.replace('.aspx', '') + ' ';
        menus[i].addEventListener('click', function (target) {
            return function () { window.location.href = (window.altavioRoot || '/Visi2/') + 'mobile/' + target; };
        }(page));
    }
    var titles = document.querySelectorAll('.TitleTextContent[data-menuid]');
    for (var j = 0; j < titles.length; j++) {
        if (titles[j].mobileBound || titles[j].hasAttribute('onclick') || !document.getElementById('HiddenFieldSelectedMenuId')) continue;
        titles[j].mobileBound = true;
        titles[j].addEventListener('click', function () {
            document.getElementById('HiddenFieldSelectedMenuId').value = this.getAttribute('data-menuid');
            __doPostBack('', '');
        });
    }
    var buttons = document.querySelectorAll('.ib_mobileButton[data-subpath]');
    for (var k = 0; k < buttons.length; k++) {
        if (buttons[k].mobileBound) continue;
        buttons[k].mobileBound = true;
        buttons[k].addEventListener('click', mobileButtonClick);
        // Without the style sheet the left and right controls are empty: they show their icon's name
        // (the director's have none: the default icons' minus and plus).
        var controls = buttons[k].querySelectorAll('[id$=_DivButtonControlsLeft], [id$=_DivButtonControlsRight]');
        for (var m = 0; m < controls.length; m++) {
            var icon = controls[m].querySelector('.icon') || controls[m];
            var name = icon === controls[m] ? (/Left$/.test(controls[m].id) ? 'minus' : 'plus') : icon.className.replace(/.*\btmi-/, '');
            if (!controls[m].offsetWidth || !controls[m].offsetHeight) icon.textContent = ' ' + name + ' ';
        }
    }
    // A pop-up the map opened (a partial postback) gets its device's buttons (mobile-map-popups.js).
    if (window.registerPopupEvents) { registerPopupEvents(); initDefaultButtons(); }
    mobileUpdateButtons();
}

// The left and right controls step the device; the rest of the button runs its single click, or
// opens its pop-up (the button's own ButtonShowPopup) where it has none.
function mobileButtonClick(e) {
    var div = this, target = e.target;
    // The pop-up's Close posts its hidden ButtonClose; the rest of the pop-up works by itself.
    var close = target.closest('.configControl.close');
    if (close && close.parentNode.querySelector('.ButtonClose')) close.parentNode.querySelector('.ButtonClose').click();
    if (target.tagName === 'INPUT' || target.closest('.ib_mobile_ButtonConfiguration')) return;
    var side = target.closest('[id$=_DivButtonControlsLeft]') ? 'left' : target.closest('[id$=_DivButtonControlsRight]') ? 'right' : 'click';
    if (side === 'click' && div.getAttribute('data-hasprgsingleclick') !== 'true') {
        var popup = div.querySelector('input[id$=_ButtonShowPopup]');
        if (popup && div.getAttribute('data-haspopup') === 'true') popup.click();
        return;
    }
    altavioPageMethod(mobileMapAjax + 'SingleClickElement', { info: div.id + '|' + side + '|' + div.getAttribute('data-subpath') }, mobileUpdateButtons);
}

// UpdateElements answers "id|smart icon address" per button; the button shows that icon.
function mobileUpdateButtons() {
    var buttons = document.querySelectorAll('.ib_mobileButton[data-subpath]');
    var infos = [];
    for (var i = 0; i < buttons.length; i++) infos.push(buttons[i].id + '|' + buttons[i].id + '|' + buttons[i].getAttribute('data-subpath'));
    if (!infos.length) return;
    altavioPageMethod(mobileMapAjax + 'UpdateElements', { infos: infos.join(';') }, function (answer) {
        String(answer || '').split(';').forEach(function (part) {
            var pair = part.split('|'), div = document.getElementById(pair[0]);
            if (!div || pair.length < 2 || !pair[1]) return;
            div.setAttribute('data-params', pair[1]);
            var img = div.querySelector('img.ib_mobileIcon');
            if (!img) {
                img = document.createElement('img');
                img.className = 'ib_mobileIcon';
                img.alt = '';
                div.insertBefore(img, div.firstChild);
            }
            if (img.getAttribute('src') !== pair[1]) img.src = pair[1];
        });
    });
}
