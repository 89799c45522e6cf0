/*
 * altavio-sunSwitch.js: the sun switch's functions (SunswitchConfig.aspx and its entries, written
 * from their markup and code-behinds). The morning and evening sun heights are percentages in the
 * page's hidden fields SunRise and SunSet (-1: off), which the page's save reads; each shows as a
 * range input (moving it sets the height), and the cancel buttons switch one off.
 */

function altavioSunField(name) {
    return document.querySelector('.' + name + 'Hidden input') || document.querySelector('input[id$=_' + name.charAt(0).toUpperCase() + name.substring(1) + ']');
}

function altavioSunRange(div, name, value, readOnly) {
    var range = document.createElement('input');
    range.type = 'range';
    range.min = 0;
    range.max = 100;
    range.value = value < 0 ? 0 : value;
    range.disabled = !!readOnly;
    range.className = 'sun-' + name;
    range.addEventListener('change', function () {
        var field = altavioSunField(name);
        if (field) field.value = range.value;
    });
    div.appendChild(range);
}

// Shows the morning and evening heights of the entry's box.
function InitiSunSwitch(divId, entryName, sunRise, sunSet, readOnly) {
    var div = document.getElementById(divId);
    if (!div || div.querySelector('input[type=range]')) return;
    altavioSunRange(div, 'sunRise', sunRise, readOnly);
    altavioSunRange(div, 'sunSet', sunSet, readOnly);
}

function altavioSunOff(name) {
    var field = altavioSunField(name);
    if (field) field.value = -1;
    var range = document.querySelector('input.sun-' + name);
    if (range) range.value = 0;
    return false;
}

function sunRiseOff() { return altavioSunOff('sunRise'); }
function sunSetOff() { return altavioSunOff('sunSet'); }
