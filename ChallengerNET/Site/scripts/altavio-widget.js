/*
 * altavio-widget.js: the dashboard's own widget functions (Dashboard.aspx and its widgets, written
 * from their markup and code-behinds); the device buttons they share with the pop-ups are in altavio.js.
 */

// The audio widget: volume down/up, and play/pause by the player's state.
function SetAudio(button, value) {
    var panel = altavioWidget(button);
    if (!panel) return false;
    if (value === 'play' && panel.getAttribute('data-state') === 'play') value = 'pause';
    return altavioSetWidgetValue(button, value.toLowerCase());
}

// Removes a widget from the dashboard (its delete button names its type and entry) and shows the rest.
function removeWidget(button) {
    var el = altavioElement(button);
    var data = { type: el.getAttribute('type'), entryName: el.getAttribute('entryname') };
    altavioPageMethod('Dashboard.aspx/DeleteWidget', { data: JSON.stringify(data) }, function () {
        window.location.reload();
    });
}

/* ---- the add-widget pop-up (DashboardWidgetPopUp.ascx): a kind's button lists the devices of that kind that
   are not yet on the dashboard (Dashboard.aspx/LoadType), a device's button shows its form (LoadCreatePage),
   and the form's OK button adds the widget (CreateType) ---- */

var altavioNewWidgetType = null;

// The pop-up's area for what the page methods answer (below the kinds' buttons).
function altavioNewWidgetArea() {
    var popup = document.querySelector('.popupAddNew') || document.body;
    var area = popup.querySelector('.altavio-widget-choice');
    if (!area) {
        area = document.createElement('div');
        area.className = 'altavio-widget-choice';
        popup.appendChild(area);
    }
    return area;
}

function altavioNewWidgetShow(html) {
    if (html === null || html === '[Err]') return;
    // jQuery runs the answer's own scripts (the form's slider).
    $(altavioNewWidgetArea()).html(html);
}

function LoadPopupType(type) {
    altavioNewWidgetType = type;
    altavioPageMethod('Dashboard.aspx/LoadType', { data: JSON.stringify({ type: type }) }, altavioNewWidgetShow);
}

function LoadPopupCreatePage(button) {
    var data = { type: altavioNewWidgetType, entryName: altavioElement(button).getAttribute('entryName') };
    altavioPageMethod('Dashboard.aspx/LoadCreatePage', { data: JSON.stringify(data) }, altavioNewWidgetShow);
}

// The form's name, priority and smallest screen size go to CreateType; the dashboard then shows the new widget.
function createWidgetElement(button) {
    var area = altavioNewWidgetArea();
    var name = area.querySelector('.displayNameTxt');
    var prio = area.querySelector('select[id$=PriorityDropdown]');
    var visibility = area.querySelector('.newSlider .hiddenValue input');
    var data = {
        type: altavioNewWidgetType, Name: altavioElement(button).getAttribute('entryName'),
        Description: name ? name.value : '', Prio: prio ? prio.value : '0', DisplaySetting: visibility ? visibility.value || '0' : '0'
    };
    altavioPageMethod('Dashboard.aspx/CreateType', { data: JSON.stringify(data) }, function (answer) {
        if (answer === 'Success') {
            window.location.reload();
        } else {
            altavioAlert(answer);
        }
    });
}

// Back: the kinds' buttons again.
function resetPopup() {
    altavioNewWidgetArea().innerHTML = '';
}

// The add button shows the pop-up (its size is the style sheets' matter, which are not in the tree).
function SetHeightBasedOnWindow() {
}

/* ---- the dashboard's settings pop-up (DashboardConfig.ascx): a category's button shows or hides its entries, and
   an entry's button puts it into the dashboard's menu or takes it out (Dashboard.aspx/CreateRemoveMenuItem) ---- */

function altavioToggleShown(el, shown) {
    if (!el) return;
    if (shown === undefined) shown = window.getComputedStyle(el).display === 'none';
    el.style.display = shown ? 'block' : 'none';
}

function showHideBuilding(button) {
    altavioToggleShown(altavioNextOf(button, '.buildingSectionDiv'));
}

function showHideConfigSubMenu(button) {
    altavioToggleShown(altavioNextOf(button, '.menuSectionDiv'));
}

function ToogleVisibilityBtn(button) {
    var el = altavioElement(button);
    var add = el.getAttribute('btnVisible') !== 'true';
    var data = { type: el.getAttribute('type'), name: el.getAttribute('entryName'), isCreate: add ? 'true' : 'false' };
    altavioPageMethod('Dashboard.aspx/CreateRemoveMenuItem', { data: JSON.stringify(data) }, function (answer) {
        if (answer !== 'ok') return;
        el.setAttribute('btnVisible', add ? 'true' : 'false');
        altavioToggleShown(altavioNextOf(el, '.configPart'), add);
    });
}
