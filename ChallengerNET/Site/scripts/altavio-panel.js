/*
 * altavio-panel.js: the functions ShowPanel.aspx calls (written from the page and its code-behind):
 * a button's press and release (data-hasmousedown/-mouseup) run its programs through AjaxUpdate.aspx; in programming
 * mode an element is dragged to a new place (SavePositionButton), a click selects it for the
 * toolbar's copy, cut and delete (their ids in Param1), and a right click places a new one (NewElementButton).
 */

var altavioPanel = { grid: 5, moving: null, pressed: null, clickRefreshs: 1, clickRefreshMs: 1000, blinks: {} };

// Press, release and moves reach the panel wherever its elements stand (the page's markup leaves them outside #PageDiv).
document.addEventListener('mousemove', function (e) { panelMouseMove(e); });
document.addEventListener('mouseup', function (e) { panelMouseUp(e); });

// On load: the grid, and the panel's refresh every refreshMs (outside programming mode); a click's refreshes are kept.
function setPanelParams(gridMove, gridResize, refreshMs, clickRefreshs, clickRefreshMs) {
    altavioPanel.grid = parseInt(gridMove, 10) || 1;
    altavioPanel.clickRefreshs = clickRefreshs;
    altavioPanel.clickRefreshMs = clickRefreshMs;
    clearInterval(altavioPanel.refresh);
    if (refreshMs > 0) altavioPanel.refresh = setInterval(function () { if (!altavioPanelPrgMode()) altavioPanelRefresh(); }, refreshMs);
}

// The panel drawn again by the AutoPostBack button's partial postback (AutoPostBack_OnTick).
function altavioPanelRefresh() {
    if (window.__doPostBack && document.getElementById('AutoPostBack')) __doPostBack('AutoPostBack', '');
}

// After a click: the refresh in ms, then clickRefreshs times in all, clickRefreshMs apart.
function clickPostBackInMs(ms) {
    var left = altavioPanel.clickRefreshs;
    clearTimeout(altavioPanel.clickRefresh);
    var next = function () {
        if (left-- <= 0) return;
        altavioPanelRefresh();
        altavioPanel.clickRefresh = setTimeout(next, altavioPanel.clickRefreshMs);
    };
    altavioPanel.clickRefresh = setTimeout(next, ms);
}

// A button's link (ClickButton) opens in the panel's own window.
function linkOnClick(link) {
    window.location.href = link;
}

// A button that posts (its link, ClickButton) stands outside the page's form, after a refresh in none: it posts through
// the script manager.
document.addEventListener('click', function (e) {
    if (e.target.getAttribute('data-panel') && !e.defaultPrevented) {
        e.preventDefault();
        __doPostBack(e.target.name, '');
    }
});

// A blinking button: its picture swaps between normal and blink every ms, one timer per button.
function initblink(normal, blink, id, ms) {
    var on = false;
    unblink(id);
    altavioPanel.blinks[id] = setInterval(function () {
        var image = document.getElementById(id);
        on = !on;
        if (image) image.src = on ? blink : normal;
    }, ms);
}

function unblink(id) {
    clearInterval(altavioPanel.blinks[id]);
    delete altavioPanel.blinks[id];
}

// On load and resize: the page takes the window's height, so that a right click anywhere on the panel reaches the body.
function initPanel() {
    document.body.style.minHeight = (window.innerHeight - 16) + 'px';
}

function altavioPanelPrgMode() {
    var mode = document.getElementById('PrgMode');
    return mode && mode.value === '1';
}

// Runs the element's program for the event (Button: mousedown/mouseup; Slider: the x position).
function altavioPanelClick(target, event) {
    var info = encodeURIComponent(target.getAttribute('data-panel')) + '|' + encodeURIComponent(target.getAttribute('data-entryname')) +
        '|' + target.getAttribute('data-type') + '|' + event;
    altavioPageMethod('AjaxUpdate.aspx/ClickPanelElement', { info: info }, function () {
        clickPostBackInMs(0);
    });
}

function panelelementMouseDown(div, e) {
    if (altavioPanelPrgMode()) {
        // A double click opens the element in its editor (EditElementButton, ClickEditElement).
        if (e.detail === 2) {
            altavioPanel.moving = null;
            document.getElementById('Param1').value = div.id;
            document.getElementById('EditElementButton').click();
            return;
        }
        altavioPanel.moving = { div: div, x: e.clientX - div.offsetLeft, y: e.clientY - div.offsetTop, moved: false };
        return;
    }
    var target = div.querySelector('[data-panel]');
    if (target && target.getAttribute('data-type') === 'Button') {
        if (target.getAttribute('data-hasmousedown') === 'true') altavioPanelClick(target, 'mousedown');
        if (target.getAttribute('data-hasmouseup') === 'true') altavioPanel.pressed = target;
    }
}

function panelelementMouseMove(div, e) {
    panelMouseMove(e);
}

function panelMouseMove(e) {
    var m = altavioPanel.moving;
    if (!m) return;
    var g = altavioPanel.grid;
    m.div.style.position = 'absolute';
    m.div.style.left = Math.round((e.clientX - m.x) / g) * g + 'px';
    m.div.style.top = Math.round((e.clientY - m.y) / g) * g + 'px';
    m.moved = true;
}

function panelMouseDown(e) {
}

function panelMouseUp(e) {
    var m = altavioPanel.moving;
    altavioPanel.moving = null;
    if (m && !m.moved) {
        // A click on an element in programming mode selects it (or takes it out of the selection).
        m.div.setAttribute('data-selected', m.div.getAttribute('data-selected') === 'true' ? 'false' : 'true');
        m.div.style.outline = m.div.getAttribute('data-selected') === 'true' ? '2px dashed red' : '';
    }
    if (m && m.moved) {
        document.getElementById('Param1').value = m.div.id;
        document.getElementById('Param2').value = m.div.style.left;
        document.getElementById('Param3').value = m.div.style.top;
        document.getElementById('SavePositionButton').click();
    }
    if (altavioPanel.pressed) {
        altavioPanelClick(altavioPanel.pressed, 'mouseup');
        altavioPanel.pressed = null;
    }
}

// The slider's button: its program with the x position of the click.
function panelelementClick(button, e) {
    if (altavioPanelPrgMode()) return false;
    var x = e.offsetX !== undefined ? e.offsetX : 0;
    button.setAttribute('data-type', 'Slider');
    altavioPanelClick(button, x);
    return false;
}

// In programming mode a right click places a new element there.
function showHideContextMenuOnRightClick(e) {
    if (!altavioPanelPrgMode()) return true;
    document.getElementById('Param2').value = e.pageX;
    document.getElementById('Param3').value = e.pageY;
    document.getElementById('NewElementButton').click();
    return false;
}

// The toolbar: the programming mode's switch (the button's postback shows the panel in the new mode).
function togglePrgMode() {
    var mode = document.getElementById('PrgMode');
    mode.value = mode.value === '1' ? '0' : '1';
}

function altavioPanelSelection() {
    var ids = [];
    var selected = document.querySelectorAll('[data-selected="true"]');
    for (var i = 0; i < selected.length; i++) ids.push(selected[i].id);
    document.getElementById('Param1').value = ids.join(';');
}

function copySelectedElements() { altavioPanelSelection(); }
function cutSelectedElements() { altavioPanelSelection(); }
// Delete asks first (its button posts only after the question).
function deleteSelectedElements(button) {
    altavioPanelSelection();
    if (button) altavioConfirm(button, '');
}
// Paste takes nothing from the page: the button's postback pastes the clipboard.
function pasteElements() { }

// A grid panel's cell (InitHtmlGrid): its hidden field takes the control's place in the grid, "x;y" in px from the
// grid's top left, which Convert (ConvertGridCell) makes the element's PosX and PosY.
function extractXY(fieldId, controlId) {
    var field = document.getElementById(fieldId), control = jQuery('#' + controlId).offset(), grid = jQuery(field).closest('table').offset();
    if (field && control) field.value = Math.round(control.left - grid.left) + ';' + Math.round(control.top - grid.top);
}
