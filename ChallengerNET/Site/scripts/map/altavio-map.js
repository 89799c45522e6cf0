/*
 * altavio-map.js: the functions ShowMap.aspx calls (written from the page and its code-behind).
 * A device symbol's click runs its single-click program through AjaxUpdate.aspx where it has one,
 * else opens its pop-up (data-popuppage); the edit menu, layer and zoom icons post the page's hidden
 * buttons; in add mode a click on the map places a new element (NewElementButton).
 */

var altavioMap = { grid: 5, simple: false };

function altavioMapValue(id) {
    var el = document.getElementById(id);
    return el ? el.value : '';
}

function altavioMapPost(buttonId) {
    var button = document.getElementById(buttonId);
    if (button) button.click();
}

// Reloads a symbol's picture (UpdateElement answers "id|picture url").
function altavioMapUpdate(div) {
    var info = div.id + '|' + div.id + '|' + div.getAttribute('data-hbpath');
    altavioPageMethod('AjaxUpdate.aspx/UpdateElement', { info: info }, function (answer) {
        if (!answer) return;
        var parts = answer.split('|');
        var img = div.querySelector('img');
        if (img && parts.length > 1) img.src = parts[1];
    });
}

function altavioMapElementClick(div, clickType) {
    if (altavioMapValue('PrgMode') !== '' || div.getAttribute('data-nointeractivity') === 'True') return;
    if (clickType === 'click' && div.getAttribute('data-hassingleclick') === 'True') {
        var info = div.id + '|click|' + div.getAttribute('data-hbpath');
        altavioPageMethod('AjaxUpdate.aspx/SingleClickElement', { info: info }, function () { altavioMapUpdate(div); });
        return;
    }
    showPopup(div.getAttribute('data-popuppage'), div.getAttribute('data-popupwidth'), div.getAttribute('data-popupheight'));
}

// The edit menu: Add, Move and Chain switch the programming mode on and off.
function altavioMapPrgMode(mode) {
    var field = document.getElementById('PrgMode');
    field.value = field.value === mode ? '' : mode;
    altavioMapPost('PrgModeButton');
}

function setMapParams(gridSize, isViewModeSimple) {
    altavioMap.grid = parseInt(gridSize, 10) || 1;
    altavioMap.simple = isViewModeSimple;
    var elements = document.querySelectorAll('.mapelement');
    for (var i = 0; i < elements.length; i++) {
        (function (div) {
            div.style.opacity = '1';
            div.addEventListener('click', function () { altavioMapElementClick(div, 'click'); });
            div.addEventListener('contextmenu', function (e) { e.preventDefault(); altavioMapElementClick(div, 'popup'); });
        })(elements[i]);
    }
    var menu = { DivEditMenuAdd: 'Add', DivEditMenuMove: 'Move', DivEditMenuChain: 'Chain' };
    Object.keys(menu).forEach(function (id) {
        var el = document.getElementById(id);
        if (el) el.addEventListener('click', function () { altavioMapPrgMode(menu[id]); });
    });
    var buttons = { DivAdditionalIconZoom: 'ZoomModeButton', DivAdditionalIconConfig: 'ConfigButton', DivAdditionalIconGridMode: 'GridModeButton', DivAdditionalIconDelete: 'DeleteElementsButton' };
    Object.keys(buttons).forEach(function (id) {
        var el = document.getElementById(id);
        if (el) el.addEventListener('click', function () { altavioMapPost(buttons[id]); });
    });
    var layers = document.querySelectorAll('.EM_LayerSelection_Layer');
    for (var j = 0; j < layers.length; j++) {
        (function (layer) {
            layer.addEventListener('click', function () {
                var name = /\blayer_(\w+)/.exec(layer.className);
                document.getElementById('Param1').value = name ? name[1] : '';
                document.getElementById('Param2').value = /\bLayerOn\b/.test(layer.className) ? 'false' : 'true';
                altavioMapPost('ShowHideLayerButton');
            });
        })(layers[j]);
    }
    var map = document.getElementById('imageMap');
    if (map) {
        map.addEventListener('click', function (e) {
            if (altavioMapValue('PrgMode') !== 'Add') return;
            var rect = map.getBoundingClientRect();
            document.getElementById('Param2').value = Math.round((e.clientX - rect.left) / altavioMap.grid) * altavioMap.grid;
            document.getElementById('Param3').value = Math.round((e.clientY - rect.top) / altavioMap.grid) * altavioMap.grid;
            altavioMapPost('NewElementButton');
        });
    }
}
