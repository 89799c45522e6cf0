/*
 * altavio-graph.js: the functions the graph control UserControls/GraphControl.ascx sends (written
 * from its code-behind and its callers): drawLine, drawArea and drawBar draw the values with the
 * morris chart library (graph/morris.js on raphael). The values come as
 * "date&name|value*name|value;date&..." (MeteoGraph.GenerateChartsData).
 */

var altavioGraphUrl = null;
var altavioGraphDrawn = null;

function altavioGraphData(values) {
    var rows = [], keys = [];
    String(values || '').split(';').forEach(function (entry) {
        var at = entry.indexOf('&');
        if (at < 0) return;
        var row = { x: entry.substring(0, at) };
        entry.substring(at + 1).split('*').forEach(function (pair) {
            var bar = pair.lastIndexOf('|');
            if (bar < 0) return;
            // An entry with no name (the history names its sensor on the first only) joins the series before it.
            var key = pair.substring(0, bar) || keys[keys.length - 1] || '';
            row[key] = parseFloat(pair.substring(bar + 1));
            if (keys.indexOf(key) < 0) keys.push(key);
        });
        rows.push(row);
    });
    return { rows: rows, keys: keys };
}

function altavioDrawGraph(kind, elementId, values, unit, min, max) {
    var element = document.getElementById(elementId);
    if (!element || !window.Morris) return;
    element.innerHTML = '';
    altavioGraphDrawn = { elementId: elementId, unit: unit, min: min, max: max };
    var data = altavioGraphData(values);
    if (data.rows.length === 0) return;
    var options = { element: elementId, data: data.rows, xkey: 'x', ykeys: data.keys, labels: data.keys, postUnits: unit ? ' ' + unit : '', hideHover: 'auto' };
    if (min !== undefined && min !== '') options.ymin = parseFloat(min);
    if (max !== undefined && max !== '') options.ymax = parseFloat(max);
    new Morris[kind](options);
    AdjustSizes();
}

function drawLine(elementId, values, unused, unit, min, max) { altavioDrawGraph('Line', elementId, values, unit, min, max); }
function drawArea(elementId, values, unused, unit) { altavioDrawGraph('Area', elementId, values, unit); }
function drawBar(elementId, values, unused, unit) { altavioDrawGraph('Bar', elementId, values, unit); }

// The page method the graph's time span asks: a span chosen in the graph's list (which doesn't post
// back) is fetched for the sensor of the meteo graph (its HiddenMeteo) and drawn as the page drew it.
function InitGraph(url) {
    altavioGraphUrl = url;
}

function altavioGraphTimeSpan(list, span) {
    var meteo = document.querySelector('input[id$=_HiddenMeteo]');
    if (!altavioGraphUrl || !altavioGraphDrawn || !meteo || !list.closest('.AnimatedSlider')) return;
    showAnimation();
    altavioPageMethod(altavioGraphUrl, { meteoData: JSON.stringify({ meteoEntryName: meteo.value, SelectedTimeSpan: span }) }, function (answer) {
        var drawn = altavioGraphDrawn;
        AdjustSizes();
        if (answer !== null) drawLine(drawn.elementId, answer, '', drawn.unit, drawn.min, drawn.max);
    });
}

// The loading picture while a new time span is fetched.
function showAnimation() {
    var img = document.querySelector('.graphMain img[id$=AniamtedLoading]');
    if (img) img.style.display = '';
}

function AdjustSizes() {
    var img = document.querySelector('.graphMain img[id$=AniamtedLoading]');
    if (img) img.style.display = 'none';
}
