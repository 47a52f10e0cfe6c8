// The Dialysis Plan page's own script: the functions that its markup and code-behind call, and its pickers.

function ShowError(title, message) {
    $('<div></div>').text(message).dialog({ title: title, modal: true, buttons: { OK: function () { $(this).dialog('close'); } } });
}

function ShowSuccess() {
    ShowError('Saved', 'Dialysis plan details saved.');
}

// Date pickers, dd/mm/yyyy, on the serology dates.
function DrawPicker() {
    $('.dateclass').datetimepicker({ timepicker: false, format: 'd/m/Y', scrollInput: false });
}

// Each serology date box is usable only while the Yes/No list beside it says Yes.
function EnableControls() {
    $.each({ cmbHivConfirm: 'txtHivDate', cmbhvc: 'txthcvDate', cmbHbsAg: 'txtHbsAgDate', cmbHbsAb: 'txtHbsAbDate' }, function (list, box) {
        var sync = function () {
            $('#' + box).prop('disabled', $('#' + list).val() != 'Y' || $('#' + list).prop('disabled'));
        };
        $('#' + list).off('change.plan').on('change.plan', sync);
        sync();
    });
}

// The heparin-free reason is shown while Heparin Free is ticked.
function chkheparin() {
    $('#txtHeparinFreeReason').toggle($('#chkheparinfree').is(':checked'));
    $('#chkheparinfree').off('click.plan').on('click.plan', chkheparin);
}

// After a partial postback of the medicine panel: the pickers are bound through the document and go on working,
// the heparin-free reason is shown again as its box says.
function Recall() {
    chkheparin();
}

function numOnly(e) {
    var c = e.which || e.keyCode;
    return c < 32 || (c >= 48 && c <= 57);
}

function NumbersOnly(e) {
    return numOnly(e);
}

function numDotOnly(e) {
    var c = e.which || e.keyCode;
    return numOnly(e) || (c == 46 && (e.target || e.srcElement).value.indexOf('.') < 0);
}

// The title's date (dd/MM/yyyy) as the title shows it.
function FormatDateMethod(text) {
    var p = text.split('/');
    return ('0' + p[0]).slice(-2) + '/' + ('0' + p[1]).slice(-2) + '/' + p[2];
}

// A picker: typing in the box offers the lookup's matching names; picking one puts its code into the hidden field,
// typing again clears it.
function Picker(box, method, hidden) {
    $(document).on('focus', box, function () {
        var $box = $(this), $hidden = hidden($box);
        if ($box.data('ui-autocomplete')) return;
        $box.autocomplete({
            minLength: 1,
            source: function (request, response) {
                $.ajax({
                    type: 'POST', contentType: 'application/json; charset=utf-8', dataType: 'json',
                    url: '../Webservice/DialysisLookup.asmx/' + method, data: JSON.stringify({ text: request.term }),
                    success: function (msg) { response($.map(msg.d, function (p) { return { label: p[1], value: p[1], code: p[0] }; })); },
                    error: function () { response([]); }
                });
            },
            select: function (e, ui) { $hidden.val(ui.item.code); }
        }).on('input', function () { $hidden.val(''); });
    });
}

$(function () {
    Picker('input[id$=txtMedDesc]', 'GetMedicines', function ($box) { return $box.closest('tr').find('input[id$=hidFooterMedCode]'); });
    $.each([['txtavcanby', 'GetStaff', 'hidavcanby'], ['txtcatprepby', 'GetStaff', 'hidcathprepby'], ['txtprimdonby', 'GetStaff', 'hidprimdonby'],
            ['txtCurMachineUsed', 'GetMachines', 'hidCurMachineUsedCode'], ['txtCurBrand', 'GetDialyzerBrands', 'hidCurBrandCode'],
            ['txtCurDialiserType', 'GetDialyserTypes', 'hidCurDialiserTypeCode']], function (i, p) {
        Picker('#' + p[0], p[1], function () { return $('#' + p[2]); });
    });
});
