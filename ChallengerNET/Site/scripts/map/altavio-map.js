/*
 * altavio-map.js: the functions ShowMap.aspx calls (written from the page and its code-behind).
 * A device symbol's click runs its single-click program through AjaxUpdate.aspx where it has one,
 * else opens its pop-up (data-popuppage); the edit menu, layer and zoom icons post the page's hidden
 * buttons; in add mode a click on the map places a new element (NewElementButton) where it was clicked;
 * in move mode a symbol (class moveable) is dragged and its new place saved (SavePositionButton); in chain
 * mode an actor dropped on a sensor, or a sensor on an actor, opens the relation pop-up for the two.
 * A layer drawn without LayerOn hides its symbols (the layer's name is their class).
 * Positions are those of the symbols' style (left/top in the box the map picture and symbols share).
 * The window's size is the view area the map is zoomed to (AjaxUpdate.aspx/SetViewArea).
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

// Move mode: a symbol follows the pointer on the grid; where it is let go, its path and new place go to
// Param1-Param3 and SavePositionButton saves them. Chain mode (dropped given): it goes back to its place and
// dropped(div, the symbol it was let go on) is called.
function altavioMapDraggable(div, dropped) {
    div.style.touchAction = 'none';
    div.addEventListener('dragstart', function (e) { e.preventDefault(); });
    div.addEventListener('pointerdown', function (e) {
        if (e.button !== 0) return;
        e.preventDefault();
        var startX = e.clientX, startY = e.clientY, left = parseInt(div.style.left, 10) || 0, top = parseInt(div.style.top, 10) || 0;
        var grid = altavioMap.grid, x = left, y = top;
        div.setPointerCapture(e.pointerId);
        function move(ev) {
            x = Math.round((left + ev.clientX - startX) / grid) * grid;
            y = Math.round((top + ev.clientY - startY) / grid) * grid;
            div.style.left = x + 'px';
            div.style.top = y + 'px';
        }
        function up(ev) {
            div.removeEventListener('pointermove', move);
            div.removeEventListener('pointerup', up);
            div.removeEventListener('pointercancel', up);
            if (x === left && y === top) return;
            if (dropped) {
                div.style.left = left + 'px';
                div.style.top = top + 'px';
                var under = document.elementsFromPoint(ev.clientX, ev.clientY);
                for (var i = 0; i < under.length; i++) {
                    if (under[i] !== div && /\bmapelement\b/.test(under[i].className)) return dropped(div, under[i]);
                }
                return;
            }
            document.getElementById('Param1').value = div.getAttribute('data-hbpath');
            document.getElementById('Param2').value = x;
            document.getElementById('Param3').value = y;
            altavioMapPost('SavePositionButton');
        }
        div.addEventListener('pointermove', move);
        div.addEventListener('pointerup', up);
        div.addEventListener('pointercancel', up);
    });
}

// Chain mode: an actor and a sensor, dropped one on the other, open the relation pop-up (elem1 the sensor).
function altavioMapChain(div, target) {
    var sensor = /\bsensor-draggable\b/.test(div.className) && /\bactor-droppable\b/.test(target.className) ? div :
        /\bactor-draggable\b/.test(div.className) && /\bsensor-droppable\b/.test(target.className) ? target : null;
    if (!sensor) return;
    var actor = sensor === div ? target : div;
    showPopup('PopUpCreateRelation.aspx?elem1=' + sensor.getAttribute('data-hbpath') + '&elem2=' + actor.getAttribute('data-hbpath'), 570, 370);
}

// The symbols of a layer drawn without LayerOn are hidden, the others shown.
function altavioMapLayers() {
    var layers = document.querySelectorAll('.EM_LayerSelection_Layer');
    for (var i = 0; i < layers.length; i++) {
        var name = /\blayer_(\w+)/.exec(layers[i].className), on = /\bLayerOn\b/.test(layers[i].className);
        var symbols = name ? document.querySelectorAll('.mapelement.' + name[1]) : [];
        for (var j = 0; j < symbols.length; j++) symbols[j].style.display = on ? '' : 'none';
    }
}

// The view area the page was drawn for ("width;height", "-1;-1" when unknown): when it is not the window's (the
// shell sizes its frame after the page has loaded), the window's size goes to AjaxUpdate.aspx/SetViewArea (kept in
// the session), and a zoomed map is drawn again.
function altavioMapViewArea() {
    var size = window.innerWidth + ';' + window.innerHeight;
    if (!altavioMap.viewArea || altavioMap.viewArea === size) return;
    altavioMap.viewArea = size;
    altavioPageMethod('AjaxUpdate.aspx/SetViewArea', { size: size }, function (answer, status) {
        if (status === 200 && altavioMapValue('ZoomMode') === '1' && altavioMapValue('PrgMode') === '') location.replace(location.href);
    });
}

function setMapParams(gridSize, isViewModeSimple, viewArea) {
    altavioMap.grid = parseInt(gridSize, 10) || 1;
    altavioMap.simple = isViewModeSimple;
    altavioMap.viewArea = viewArea;
    altavioMapViewArea();
    var elements = document.querySelectorAll('.mapelement');
    for (var i = 0; i < elements.length; i++) {
        if (elements[i].altavioBound) continue;
        elements[i].altavioBound = true;
        (function (div) {
            div.style.opacity = '1';
            div.addEventListener('click', function () { altavioMapElementClick(div, 'click'); });
            div.addEventListener('contextmenu', function (e) { e.preventDefault(); altavioMapElementClick(div, 'popup'); });
            if (/\bmoveable\b/.test(div.className)) altavioMapDraggable(div);
            if (/-draggable\b/.test(div.className)) altavioMapDraggable(div, altavioMapChain);
        })(elements[i]);
    }
    altavioMapLayers();
    // The menus and the map are bound once (a partial postback runs this again).
    if (altavioMap.bound) return;
    altavioMap.bound = true;
    window.addEventListener('resize', function () {
        clearTimeout(altavioMap.resizing);
        altavioMap.resizing = setTimeout(altavioMapViewArea, 300);
    });
    // Without the style sheet the menus' icons are empty boxes: they show their icon's name (altavio.js).
    altavioNameIcons(document.querySelectorAll('#DivUpperRight .icon, .EM_AdditionalIcons .icon'));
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
                layer.classList.toggle('LayerOn');
                altavioMapLayers();
                document.getElementById('Param1').value = name ? name[1] : '';
                document.getElementById('Param2').value = /\bLayerOn\b/.test(layer.className) ? 'true' : 'false';
                altavioMapPost('ShowHideLayerButton');
            });
        })(layers[j]);
    }
    var map = document.getElementById('imageMap');
    if (map) {
        map.addEventListener('click', function (e) {
            if (altavioMapValue('PrgMode') !== 'Add') return;
            var rect = map.getBoundingClientRect();
            var x = e.clientX - rect.left + (parseInt(map.style.left, 10) || 0), y = e.clientY - rect.top + (parseInt(map.style.top, 10) || 0);
            document.getElementById('Param2').value = Math.round(x / altavioMap.grid) * altavioMap.grid;
            document.getElementById('Param3').value = Math.round(y / altavioMap.grid) * altavioMap.grid;
            altavioMapPost('NewElementButton');
        });
    }
}
