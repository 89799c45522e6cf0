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
