/*
 * altavio-newslider.js: the functions the slider control UserControls/NewSlider.ascx and its pages
 * call (written from the control's markup and code-behind). showSlider puts a range input into the
 * slider box (data-identifier); a new value goes to the page method its hidden field names
 * (HPostBackUrl) as {who, value}, e.g. WidgetAjax.aspx/SetDimmerValue.
 */

function altavioSliderBox(identifier) {
    var boxes = document.querySelectorAll('.newSlider[data-identifier]');
    for (var i = 0; i < boxes.length; i++) {
        if (boxes[i].getAttribute('data-identifier') === String(identifier)) return boxes[i];
    }
    return null;
}

function altavioSliderField(box, name) {
    var field = box.querySelector('.' + name + ' input');
    return field ? field.value : '';
}

function showSlider(identifier) {
    var box = altavioSliderBox(identifier);
    if (!box || box.querySelector('input[type=range]')) return;
    var range = document.createElement('input');
    range.type = 'range';
    range.min = altavioSliderField(box, 'hiddenMin') || 0;
    range.max = altavioSliderField(box, 'hiddenMax') || 100;
    range.value = altavioSliderField(box, 'hiddenValue') || 0;
    range.style.width = '100%';
    range.addEventListener('change', function () { setSliderValue(identifier, range.value); });
    box.appendChild(range);
}

// Sets the slider and sends its value.
function setSliderValue(identifier, value) {
    var box = altavioSliderBox(identifier);
    if (!box) return;
    var range = box.querySelector('input[type=range]');
    if (range) range.value = value;
    box.querySelector('.hiddenValue input').value = value;
    var url = altavioSliderField(box, 'hiddenPostBackUrl');
    if (!url || url === 'disabled') return;
    var xhr = new XMLHttpRequest();
    xhr.open('POST', url, true);
    xhr.setRequestHeader('Content-Type', 'application/json; charset=utf-8');
    xhr.send(JSON.stringify({ data: JSON.stringify({ who: encodeURIComponent(identifier), value: String(value) }) }));
}

function increaseSliderValue(identifier, step) {
    var box = altavioSliderBox(identifier);
    if (box) setSliderValue(identifier, Math.min(parseFloat(altavioSliderField(box, 'hiddenMax')) || 100, (parseFloat(altavioSliderField(box, 'hiddenValue')) || 0) + step));
}

function decreaseSliderValue(identifier, step) {
    var box = altavioSliderBox(identifier);
    if (box) setSliderValue(identifier, Math.max(parseFloat(altavioSliderField(box, 'hiddenMin')) || 0, (parseFloat(altavioSliderField(box, 'hiddenValue')) || 0) - step));
}
