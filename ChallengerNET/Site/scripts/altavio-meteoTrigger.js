/*
 * altavio-meteoTrigger.js: initTriggerEntry, which a weather sensor's and a meter's trigger entries
 * call in simple mode (SetMeteo/MeteoTrigger.ascx, Metering/MeterTrigger.ascx; written from their
 * markup and code-behinds). The entry's drag area is the min..max scale, max at its top; its upper
 * (icon-greenUp) and lower (icon-redDown) limit markers stand at their top:NN%. An enabled marker is
 * dragged up and down, and its label and hidden field (.hiddenValueUp / .hiddenValueDown input, from
 * which the entry's Save rebuilds the rule) take the value its place stands for, on the step's grid.
 * A click on a limit's panel (above or below the area) switches that limit on where its marker stands,
 * at its edge, or off again ("999": no limit).
 */

// The value a marker's top (percent of the drag area, 0 = max) stands for, on the step's grid from min.
function altavioTriggerValue(top, step, min, max) {
    var decimals = (String(step).split('.')[1] || '').length;
    var value = min + Math.round((100 - top) * (max - min) / 100 / step) * step;
    return parseFloat(Math.min(value, max).toFixed(decimals));
}

// Puts a limit's marker at the value its top (percent) stands for, in its label and its hidden field.
function altavioTriggerSet(limit, top, step, min, max) {
    var value = altavioTriggerValue(Math.max(0, Math.min(100, top)), step, min, max);
    limit.holder.style.top = (100 - (value - min) * 100 / (max - min)) + '%';
    limit.label.textContent = value;
    limit.field.value = value;
}

// Makes the entry's enabled limit markers draggable, and its limit panels switch their limit on and off.
function initTriggerEntry(divId, steps, step, min, max) {
    var div = document.getElementById(divId);
    var area = div.querySelector('.draggableArea');
    var limits = [
        { icon: area.querySelector('.icon-greenUp'), panel: div.querySelector('.UpperDisabled'), field: div.parentNode.querySelector('.hiddenValueUp input'), edge: 0 },
        { icon: area.querySelector('.icon-redDown'), panel: div.querySelector('.LowerDisabled'), field: div.parentNode.querySelector('.hiddenValueDown input'), edge: 100 }
    ];
    limits.forEach(function (limit) {
        limit.holder = limit.icon.parentNode;
        limit.label = limit.holder.querySelector('.triggerLabel');
        limit.holder.addEventListener('mousedown', function (e) {
            if (limit.icon.classList.contains('Disabled')) return;
            e.preventDefault();
            var startY = e.clientY, startTop = parseFloat(limit.holder.style.top);
            var move = function (m) { altavioTriggerSet(limit, startTop + (m.clientY - startY) * 100 / area.offsetHeight, step, min, max); };
            var up = function () {
                document.removeEventListener('mousemove', move);
                document.removeEventListener('mouseup', up);
            };
            document.addEventListener('mousemove', move);
            document.addEventListener('mouseup', up);
        });
        limit.panel.addEventListener('click', function () {
            if (limit.icon.classList.toggle('Disabled')) {
                limit.holder.style.top = limit.edge + '%';
                limit.label.textContent = '';
                limit.field.value = '999';
            } else {
                altavioTriggerSet(limit, parseFloat(limit.holder.style.top), step, min, max);
            }
        });
    });
}
