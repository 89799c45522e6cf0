/*
 * mobile-map-popups.js: the functions the device pop-ups on PopUpMap2.master call as they load
 * (PopUpShutter, PopUpDirector, PopUpDimmer: registerPopupEvents, initDefaultButtons,
 * registerDefaultButtonEvents), written from their code-behinds. The pop-up's box
 * (.ib_mobile_ButtonContainer; on the mobile map the device button it opens in, mobile.js calling these)
 * names its node (data-subpath); the buttons send the map's page
 * methods ~/Panels/Computer/Map/AjaxUpdate.aspx (SetShutter, SetDirector). Needs altavio.js.
 */

var mobileMapAjax = '/Visi2/Panels/Computer/Map/AjaxUpdate.aspx/';

// On the mobile map the open pop-up stands in its device button (.ib_mobileButton), which names the node.
function mobilePopUpBox() {
    var open = document.querySelector('.ib_mobileButton[data-subpath] .ib_mobile_ButtonConfiguration');
    return open ? open.closest('.ib_mobileButton') : document.querySelector('.ib_mobile_ButtonContainer[data-subpath]');
}

function mobileButton(parent, text, onclick) {
    var button = document.createElement('button');
    button.type = 'button';
    button.textContent = text;
    button.className = 'ib_mobile_button';
    button.addEventListener('click', onclick);
    parent.appendChild(button);
    return button;
}

// The shutter's Up, Stop and Down (SetShutter "SetShutter|path|command").
function registerPopupEvents() {
    var box = mobilePopUpBox();
    var buttons = box ? box.querySelector('[id$=_DivShutterButtons]') : null;
    if (!buttons || buttons.childNodes.length > 1) return;
    ['Up', 'Stop', 'Down'].forEach(function (command) {
        mobileButton(buttons, command, function () {
            altavioPageMethod(mobileMapAjax + 'SetShutter', { info: 'SetShutter|' + box.getAttribute('data-subpath') + '|' + command });
        });
    });
}

// The director's value with a minus and a plus button (its slow steps).
function initDefaultButtons() {
    var box = mobilePopUpBox();
    if (!box || !box.hasAttribute('data-slowsteps') || box.querySelector('.ib_mobile_button')) return;
    var parent = box.querySelector('.ib_mobile_ButtonConfiguration') || box;
    var value = document.createElement('span');
    value.className = 'ib_mobile_value';
    value.textContent = box.getAttribute('data-procvalue');
    mobileButton(parent, '-', function () { mobileSetDirector(box, value, -1); });
    parent.appendChild(value);
    mobileButton(parent, '+', function () { mobileSetDirector(box, value, 1); });
}

function registerDefaultButtonEvents() {
}

function mobileSetDirector(box, label, direction) {
    var step = parseFloat(box.getAttribute('data-slowsteps')) || 1;
    var now = parseFloat(String(box.getAttribute('data-procvalue')).replace(',', '.')) || 0;
    var next = Math.round((now + direction * step) * 100) / 100;
    var min = parseFloat(box.getAttribute('data-minvalue'));
    var max = parseFloat(box.getAttribute('data-maxvalue'));
    if (!isNaN(min)) next = Math.max(min, next);
    if (!isNaN(max)) next = Math.min(max, next);
    altavioPageMethod(mobileMapAjax + 'SetDirector', { info: 'SetDirector|' + box.getAttribute('data-subpath') + '|' + next }, function (answer) {
        var parts = String(answer || '').split('|');
        if (parts.length > 1) {
            box.setAttribute('data-procvalue', parts[1]);
            label.textContent = parts[1];
        }
    });
}
